''' <summary>
''' Keeps a two-way map between feeder names and integer connection IDs in two Hashtables. add and
''' both remove overloads update the two tables together, so a lookup in either direction finds the
''' other side. getFeeders and getConIDs return live views of the forward table's keys and values.
''' </summary>
Public Class clsFCIDMap
    Private f2cmap As New Hashtable
    Private c2fmap As New Hashtable

    Public Sub add(ByVal feeder As String, ByVal conID As Integer)
        ' Re-registering a feeder first drops its old conID from the reverse table.
        If f2cmap.ContainsKey(feeder) Then c2fmap.Remove(f2cmap(feeder))
        f2cmap(feeder) = conID
        c2fmap(conID) = feeder
    End Sub

    Public Function getFeeder(ByVal conID As Integer) As String
        Return c2fmap(conID)
    End Function

    Public Function getConID(ByVal feeder As String) As Integer
        Return f2cmap(feeder)
    End Function

    Public Function containsFeeder(ByVal feeder As String) As Boolean
        Return Not (f2cmap(feeder) = Nothing)
    End Function

    Public Function containsConID(ByVal conID As Integer) As Boolean
        Return Not (c2fmap(conID) = Nothing)
    End Function

    Public Function getConIDs() As ICollection
        Return f2cmap.Values
    End Function

    Public Function getFeeders() As ICollection
        Return f2cmap.Keys
    End Function

    Public Sub remove(ByVal feeder As String)
        If f2cmap.ContainsKey(feeder) Then c2fmap.Remove(f2cmap(feeder))
        f2cmap.Remove(feeder)
    End Sub

    Public Sub remove(ByVal conID As Integer)
        If c2fmap.ContainsKey(conID) Then f2cmap.Remove(c2fmap(conID))
        c2fmap.Remove(conID)
    End Sub

End Class
