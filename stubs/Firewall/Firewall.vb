' Stand-in for Windows Firewall's COM objects HNetCfg.FwMgr and HNetCfg.FwAuthorizedApplication.
' There is no COM here; CreateObject makes these classes by their ProgId. The firewall's list of
' authorized applications is kept for the life of the process. Only the members that REMS calls.

<ProgId("HNetCfg.FwMgr")>
Public Class FwMgr
    Public ReadOnly Property LocalPolicy As New FwPolicy
End Class

Public Class FwPolicy
    Public ReadOnly Property CurrentProfile As New FwProfile
End Class

Public Class FwProfile
    Private Shared ReadOnly authorized As New List(Of FwAuthorizedApplication)

    Public ReadOnly Property AuthorizedApplications As List(Of FwAuthorizedApplication)
        Get
            Return authorized
        End Get
    End Property
End Class

<ProgId("HNetCfg.FwAuthorizedApplication")>
Public Class FwAuthorizedApplication
    Public Property Name As String
    Public Property ProcessImageFileName As String
    Public Property Enabled As Boolean
End Class
