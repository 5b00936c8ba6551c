''' <summary>
''' Models an eight-port I/O module that sets its model, port count and type and numbers its ports 1
''' to 8. Its enable and reporting settings sit in private fields behind properties that store and
''' return values without any checks.
''' </summary>
<Serializable()> Public Class DeviceMOD_IO8
    Inherits DeviceModuleBase

    Private m_Enabled As Boolean
    Private m_ReportOnChange As Boolean
    Private m_ReportOnInterval As Boolean
    Private m_ReportInterval As Single

    Public Property Enabled As Boolean
        Get
            Return Me.m_Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.m_Enabled = value
        End Set
    End Property

    Public Property ReportOnChange As Boolean
        Get
            Return Me.m_ReportOnChange
        End Get
        Set(ByVal value As Boolean)
            Me.m_ReportOnChange = value
        End Set
    End Property

    Public Property ReportInterval As Single
        Get
            Return Me.m_ReportInterval
        End Get
        Set(ByVal value As Single)
            Me.m_ReportInterval = value
        End Set
    End Property

    ''' <summary>
    ''' Eight entries, so the constructor loop over NumPorts can number indices 0 to 7 as ports 1 to
    ''' 8.
    ''' </summary>
    Public Ports() As DeviceCommon.Port_IO = {New DeviceCommon.Port_IO, New DeviceCommon.Port_IO, New DeviceCommon.Port_IO, New DeviceCommon.Port_IO, New DeviceCommon.Port_IO, New DeviceCommon.Port_IO, New DeviceCommon.Port_IO, New DeviceCommon.Port_IO}

    Public Sub New()
        Me.Model = "MOD-IO8"
        Me.NumPorts = 8
        Me.ModuleType = "IO"
        For i = 0 To NumPorts - 1
            Ports(i).Number = i + 1
        Next
    End Sub

End Class
