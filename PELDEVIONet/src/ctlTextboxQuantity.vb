' A quantity text box that inserts thousands separators into the whole-number part as the user
' types, accepts K and M suffixes (thousand and million), and expands them into a full formatted
' number when focus leaves. OnKeyPress filters keys and manages the suffix, OnTextChanged
' reformats and keeps the caret in place, and OnLostFocus converts the final value. Setting Text
' inside OnTextChanged raises the handler again, but the second pass yields the same string, so it
' settles.
Imports System.ComponentModel

Public Class ctlTextboxQuantity
    Inherits PELDEVIO.Net.ctlHighLightTextBox

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        Try
            ' The caret moves by the change in length. For example, "123" becomes "1234" with the
            ' caret at 4, is reformatted to "1,234", and the caret goes to 4 + (5 - 4) = 5.
            Dim CurrentSelectionStart As Integer = MyBase.SelectionStart
            Dim CurrentLength As Integer = Me.Text.Length
            If Me.Text.IndexOf("."c) = -1 Then
                Me.Text = Format(CLng(Me.Text.Replace(",", "")), "#,##0")
                'Update the selection start
                MyBase.SelectionStart = Math.Max(0, CurrentSelectionStart + (Me.Text.Length - CurrentLength))
            Else
                ' Only the part before the point is regrouped, and the digits after it are kept as
                ' typed, so "1234.5" becomes "1,234.5".
                Dim leftPart As Long = CLng(Me.Text.Substring(0, Me.Text.IndexOf("."c)).Replace(",", ""))
                Dim rightPart As String = Me.Text.Substring(Me.Text.IndexOf("."c) + 1)
                Me.Text = CStr(Format(leftPart, "#,##0")) & "." & rightPart
                'Update the selection start
                MyBase.SelectionStart = Math.Max(0, CurrentSelectionStart + (Me.Text.Length - CurrentLength))
            End If
        Catch ex As Exception
        End Try
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            If Not actionLock Then
                If enableKM Then

                    ' With enableKM set, "." toggles the suffix instead of typing a point: none
                    ' becomes K, K becomes M, M becomes K. The suffix is then selected.
                    If e.KeyChar.Equals("."c) Then
                        If Me.Text.ToUpper.IndexOf("K") <> -1 Then
                            Me.Text = Me.Text.Replace("K", "M")
                        ElseIf Me.Text.ToUpper.IndexOf("M") <> -1 Then
                            Me.Text = Me.Text.Replace("M", "K")
                        Else
                            Me.Text = Me.Text & "K"
                        End If
                        MyBase.Select(Me.Text.Length - 1, 1)
                        e.Handled = True
                    Else
                        If enableKM Then
                            ' K or M replaces any existing suffix. Exit Try skips the digit
                            ' filter, but the base handler still runs.
                            If Char.ToUpper(e.KeyChar).Equals("K"c) Then
                                Me.Text = Me.Text.Replace("K", "")
                                Me.Text = Me.Text.Replace("M", "")
                                Me.Text = Me.Text & "K"
                                MyBase.Select(Me.Text.Length - 1, 1)
                                e.Handled = True
                                Exit Try
                            End If
                        End If

                        If enableKM Then
                            If Char.ToUpper(e.KeyChar).Equals("M"c) Then
                                Me.Text = Me.Text.Replace("K", "")
                                Me.Text = Me.Text.Replace("M", "")
                                Me.Text = Me.Text & "M"
                                MyBase.Select(Me.Text.Length - 1, 1)
                                e.Handled = True
                                Exit Try
                            End If
                        End If

                        ' Any other non-digit except backspace is swallowed.
                        If Not IsNumeric(e.KeyChar) Then
                            If e.KeyChar <> vbBack Then
                                e.Handled = True
                            End If

                        End If
                    End If
                Else
                    ' Without enableKM, only digits, backspace, "." and K/M in either case get
                    ' through.
                    Dim Chars As String = CChar(ChrW(Keys.Back)) + ".." + "KMkm"
                    If Not IsNumeric(e.KeyChar) AndAlso Chars.IndexOf(e.KeyChar) = -1 Then
                        e.Handled = True
                    End If
                End If


            End If
        Catch ex As Exception

        End Try

        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        Try
            ' "1.5K" becomes 1.5 * 1000 = "1,500". "2M" becomes "2,000,000". Plain "1234.6" rounds
            ' to "1,235".
            Me.Text = Text.ToUpper
            If Me.Text.IndexOf("K") <> -1 Then
                Me.Text = Me.Text.Replace("K", "")
                Me.Text = Format(CDbl(Me.Text) * 1000, "#,##0")
            ElseIf Me.Text.IndexOf("M") <> -1 Then
                Me.Text = Me.Text.Replace("M", "")
                Me.Text = Format(CDbl(Me.Text) * 1000000, "#,##0")
            Else
                Me.Text = Format(CDbl(Me.Text), "#,##0")
            End If
        Catch ex As Exception
            ' Text that CDbl cannot parse, including empty text, clears the box.
            Me.Text = ""
        End Try

        MyBase.OnLostFocus(e)
    End Sub


End Class
