#Region "Callback interfaces"
''' <summary>
''' Interface for those listening to stored order updates
''' </summary>
Public Enum StoredOrderChangedEnum
    ''' <summary>
    ''' Removed is the zero value, so a StoredOrderChangedEnum variable that is never assigned reads
    ''' as Removed.
    ''' </summary>
    Amended = 1
    Removed = 0
End Enum
Public Interface iStoredOrderInputer
    Sub StoredOrderChangedCallback(ByVal changed As StoredOrderChangedEnum, ByVal key As Integer)
End Interface

Public Interface iRequester
    Sub updateCallback(ByVal feeder As String, ByVal key As String, ByVal fid As Short, ByVal value As String)
End Interface

Public Interface iOrderInputer
    ''' <summary>
    ''' StoredOrderKey may be omitted, in which case implementers receive Nothing and must not
    ''' assume a key is present.
    ''' </summary>
    Sub OrderSubmitCallback(ByVal success As Boolean, Optional ByVal StoredOrderKey As Object = Nothing)
End Interface
#End Region

Public Interface iSetText
    Sub setText(ByVal langcode As Integer)
End Interface
Public Enum OrderType
    E = 0
    S = 1
    I = 2
    A = 3 '' all
End Enum
