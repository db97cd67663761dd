' Stand-in server: the seed data of the broker's back office. Each data\<name>.txt is plain UTF-8 text,
' one row a line, cells separated by tabs, the first line naming the columns. Table(name) reads a file
' once and keeps its rows (column name -> text) in memory, where the operations read and change them.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Module modData

    Private tables As New Dictionary(Of String, List(Of Dictionary(Of String, String)))(StringComparer.OrdinalIgnoreCase)

    Public Function Table(ByVal name As String) As List(Of Dictionary(Of String, String))
        SyncLock tables
            If Not tables.ContainsKey(name) Then
                Dim rows As New List(Of Dictionary(Of String, String))
                Dim lines() As String = File.ReadAllLines(Path.Combine(modServer.dataDir, name & ".txt"), Encoding.UTF8)
                Dim columns() As String = lines(0).Split(ControlChars.Tab)
                For i As Integer = 1 To lines.Length - 1
                    If lines(i).Trim() = "" Then Continue For
                    Dim cells() As String = lines(i).Split(ControlChars.Tab)
                    Dim row As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    For c As Integer = 0 To columns.Length - 1
                        row(columns(c)) = If(c < cells.Length, cells(c), "")
                    Next
                    rows.Add(row)
                Next
                tables(name) = rows
            End If
            Return tables(name)
        End SyncLock
    End Function

End Module
