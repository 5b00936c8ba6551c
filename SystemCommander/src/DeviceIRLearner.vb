''' <summary>
''' Sets only the IRLearner model and CFLinkID 1 on a DeviceBase.
''' </summary>
<Serializable()>
Public Class DeviceIRLearner
    Inherits DeviceBase

#Region "Constructor"
    Public Sub New()
        Model = "IRLearner"
        CFLinkID = 1
    End Sub
#End Region

End Class
