''' <summary>
''' Plain data holders with no behaviour: a command string paired with five link IDs, and a
''' subscription pairing two slots, one link ID, a module, and transmit and receive command names.
''' </summary>
Public Class Target

    Public Command As String
    Public CFLinkID1 As Integer
    Public CFLinkID2 As Integer
    Public CFLinkID3 As Integer
    Public CFLinkID4 As Integer
    Public CFLinkID5 As Integer

End Class

Public Class Subscription

    Public SlotA As Integer
    Public SlotB As Integer = 0

    Public CFLinkID As Integer

    Public [Module] As String
    Public TXCommandName As String
    Public RXCommandName As String

End Class
