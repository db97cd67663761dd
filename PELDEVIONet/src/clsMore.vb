Option Explicit On

'///////////////////////////////////////////////////////////////////////////////
'A class to store Position Data Input values
'///////////////////////////////////////////////////////////////////////////////

Public Class clsPositionDataEntry

#Region "Class Member Declarations"
    Public accode As String = ""
    Public code As String = ""
    Public price As String = ""
    Public remark As String = ""
    Public highlight As Boolean = False
#End Region

#Region "Constructors"

    Public Sub New(ByVal ac As String, ByVal cc As String, ByVal prc As String, ByVal hl As Boolean, ByVal rmk As String)
        accode = ac
        code = cc
        price = prc
        highlight = hl
        remark = rmk
    End Sub

#End Region

#Region "Methods"
    ''' <summary>
    ''' Fields are joined with "~:~", and highlight is written as True or False. A remark
    ''' containing "~:~" would split when parsed. Without Overrides, this runs only when called
    ''' through a clsPositionDataEntry reference.
    ''' </summary>
    Public Function ToString() As String
        Return accode & "~:~" & code & "~:~" & price & "~:~" & highlight & "~:~" & remark
    End Function
#End Region

End Class

'///////////////////////////////////////////////////////////////////////////////
'A class to save all the Position Data Input values
'///////////////////////////////////////////////////////////////////////////////
Public Class clsPositionData
    Inherits Hashtable


#Region "Constructors"
    Public Sub New()
    End Sub

#Region "Destructors"
#End Region

#End Region

#Region "Methods"
    Public Overloads Sub Add(ByVal pData As clsPositionDataEntry)
        ' Entries are keyed by security code alone, so an entry for another account with the
        ' same code replaces the earlier one.
        MyBase.Item(pData.code) = pData
    End Sub
#End Region

End Class

Public Class clsSctyList

#Region "each Defination"
    'Class for a single Security data
    Public Class eachDefine
        Public sctyCode As String
        Public sctyN As String

        Public Sub New(ByVal Code As String, ByVal Name As String)
            sctyCode = Code
            sctyN = Name
        End Sub
    End Class
#End Region
#Region "Declarations"
    Private list As Collection

    'In VB6, the refrence type Collection is used for store the data.
    'Define different properties type in the declaration part of a class
    'With the eachDefine class, I can use a one-dimential dataset

#End Region

#Region "Constructors"

    Public Sub New()
        list = New Collection
    End Sub
    'Overloads the New class
    Public Sub New(ByVal data() As String)
        list = New Collection
        'Add data from a string array to the class object

        If IsNothing(data) Then Exit Sub

        ' A one-element array leaves the list empty.
        If UBound(data) = 0 Then Exit Sub

        Dim i As Integer
        ' The array holds groups of three, and the third field of each group is never read.
        ' Six elements give two securities. A last group with only one field throws when
        ' data(i + 1) is read.
        For i = 0 To UBound(data) Step 3
            list.Add(New eachDefine(data(i), data(i + 1)))
        Next
    End Sub

#End Region

#Region "Methods"
    Public Function Add(ByVal Code As String, ByVal ChineseName As String) As Boolean

        list.Add(New eachDefine(Code, ChineseName))

    End Function

    Public Function Clear() As Boolean

        list = New Collection

    End Function

    'Filter and select different type of Securities

    Public Function SctyCodes() As System.Collections.Specialized.StringCollection
        Dim retList As New System.Collections.Specialized.StringCollection
        Dim i As Integer
        Dim [each] As eachDefine

        ' Collection indexes start at 1.
        For i = 1 To list.Count
            [each] = list.Item(i)
            retList.Add([each].sctyCode)
        Next

        Return retList
    End Function

#End Region

#Region "Properties"

    Public ReadOnly Property Count() As Integer
        Get
            Count = list.Count
        End Get
    End Property

    ''' <summary>
    ''' i is 1-based, as in the underlying Collection.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal i As Integer) As eachDefine
        Get
            Item = CType(list.Item(i), eachDefine)
        End Get
    End Property

#End Region
End Class

''' <summary>
''' ShortSell Order Data Sub Item
''' </summary>
''' <remarks></remarks>
Public Class clsSimpleShortSell
    Public key As Integer
    Public accode As String
    Public sctycode As Integer
    Public qty As Integer
    Public price As Double
    Public status As String
    Public orderNo As Integer

    ''' <summary>
    ''' Shared by every instance, compounds included. Each new object takes the next number, so
    ''' keys rise in creation order.
    ''' </summary>
    Private Shared keyBase As Integer = 0


    ''' <summary>
    ''' Construct from single string
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Used by User</remarks>
    Public Sub New(ByVal value As String)
        ' The key is taken before parsing, so a row that fails to parse still uses up a
        ' number.
        Try
            key = keyBase
            keyBase += 1

            ''' Convert "~:~" to EOT
            value = value.Replace("~:~", Chr(4))

            Dim data() As String
            data = value.Split(Chr(4))

            Me.initFromArray(data)
        Catch ex As Exception
            ' Errors are logged and not rethrown; the object keeps whatever fields were set.
            writeError("clsSimpleShortSell New - " & value & vbCrLf & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' Construct from string array
    ''' </summary>
    ''' <param name="data"></param>
    ''' <remarks>Used by Back-end Module</remarks>
    Public Sub New(ByVal data() As String)
        Try
            key = keyBase
            keyBase += 1
            initFromArray(data)
        Catch ex As Exception
            writeError("clsSimpleShortSell New - " & ex.Message, False)
        End Try
    End Sub

    ''' <summary>
    ''' The fields are read in order: accode, sctycode, qty, price, status, orderNo. A failed
    ''' conversion stops there, so earlier fields keep their values and later ones keep their
    ''' defaults.
    ''' </summary>
    Private Sub initFromArray(ByVal data() As String)
        Try
            accode = data(0)
            sctycode = CInt(data(1))
            qty = CInt(data(2))
            price = CDbl(data(3))
            status = data(4)
            orderNo = CInt(data(5))
        Catch ex As Exception
            writeError("clsSimpleShortSell initFromArray - " & ex.Message, False)
        End Try
    End Sub

    Public Sub CopyFrom(ByVal inSS As clsSimpleShortSell)
        Me.accode = inSS.accode
        Me.sctycode = inSS.sctycode
        Me.qty = inSS.qty
        Me.price = inSS.price
        Me.status = inSS.status
        Me.orderNo = inSS.orderNo
    End Sub


End Class

''' <summary>
''' Compound ShortSell Order Data (Contains Sub item(s) as Simple ShortSell Data)
''' </summary>
''' <remarks></remarks>
Public Class clsCompoundShortSell
    Inherits clsSimpleShortSell

    ''' <summary>
    ''' Sized for a few sub-items per compound.
    ''' </summary>
    Public subShortSells As New Hashtable(4)
    Public lastInputNumber As Long = 0

    ''' <summary>
    ''' Construct from string array
    ''' </summary>
    ''' <param name="data"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal data() As String)
        ' The base constructor fills the totals from the first row. Add then stores that row
        ' again as a separate sub-item with its own new key.
        MyBase.New(data)
        lastInputNumber = Math.Max(lastInputNumber, key)
        Me.Add(data)
    End Sub

    ''' <summary>
    ''' Construct from single String
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal value As String)
        MyBase.New(value)
        lastInputNumber = Math.Max(lastInputNumber, key)
        Me.Add(value)
    End Sub

    ''' <summary>
    ''' Add Sub-ShortSell by clsSimpleShortSell Object
    ''' </summary>
    ''' <param name="subSS"></param>
    ''' <remarks></remarks>
    Public Overloads Sub Add(ByVal subSS As clsSimpleShortSell)
        ' Check if existed subShortSell with same Key
        If subShortSells.ContainsKey(subSS.key) Then
            ' Keys come from the shared counter, so only the same object added again is
            ' skipped.
            Exit Sub
        End If

        ' The first sub-item changes neither qty nor price, and it leaves lastInputNumber
        ' unchanged.
        If subShortSells.Count = 0 Then
            subShortSells.Add(subSS.key, subSS)
            Exit Sub
        End If

        Try
            ' ALL calc. here for adding SubShortSell to CompoundShortSell 
            Dim beforeQty As Double = Me.qty * Me.price
            Dim prevQty As Integer = Me.qty

            ''' remove checking for "E", because once a record has E, then no more record with E
            ''' in this situation, at lastQty, no need to add Inputed SS.qty
            If subSS.status = "B" Then
                qty += subSS.qty
            ElseIf subSS.status = "H" Then
                qty += subSS.qty
            ElseIf subSS.status = "U" Then
                qty += subSS.qty
            ElseIf subSS.status = "S" Then
                qty += subSS.qty
            ElseIf subSS.status = "R" Then
                qty += subSS.qty
            ElseIf subSS.status = "P" Then
                qty += subSS.qty
            ElseIf subSS.status = "I" Then
                qty += subSS.qty
            End If

            ' Gives a weighted average: 100 at 10.0 plus 50 at 13.0 gives (1000 + 650) / 150 =
            ' 11.0. Dividing a Double by a zero qty gives Infinity or NaN, not an exception.
            If qty <> prevQty Then price = (beforeQty + subSS.qty * subSS.price) / qty
        Catch ex As Exception
            writeError("clsCompoundShortSell Add - " & ex.Message, False)
        Finally
            ' Runs even when the calculation fails, for example on Integer overflow of qty.
            ' The sub-item is still stored afterwards.
            lastInputNumber = Math.Max(lastInputNumber, subSS.key)
        End Try
        subShortSells.Add(subSS.key, subSS)
    End Sub

    ''' <summary>
    ''' Add Sub-ShortSell by String Array Data
    ''' </summary>
    ''' <param name="data"></param>
    ''' <remarks></remarks>
    Public Overloads Sub Add(ByVal data() As String)
        Dim SSdata As New clsSimpleShortSell(data)
        Me.Add(SSdata)
    End Sub

    ''' <summary>
    ''' Add Sub-ShortSell by Single String
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Overloads Sub Add(ByVal value As String)
        Dim SSdata As New clsSimpleShortSell(value)
        Me.Add(SSdata)
    End Sub

    Public Overloads Function ToString() As String
        ' orderNo is not included. Like the other ToString, this one is used only through a
        ' clsCompoundShortSell reference.
        Return Me.accode & "~:~" & Me.sctycode & "~:~" & Me.qty & "~:~" & Me.price & "~:~" & Me.status
    End Function

End Class
