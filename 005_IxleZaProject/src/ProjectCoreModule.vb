Imports System.ServiceModel

''' <summary>
''' Program-wide objects read through ProjectCore.ProjectWS / ProjectCore.ProjectEventsHandler, and
''' unqualified (ProjectWS) by the settings dialogs.
''' </summary>
Public Module ProjectCoreModule

    ''' <summary>
    ''' Address used when the global setting holds no web service URL (same rule as frmSettingGlobal).
    ''' </summary>
    Public Const DefaultWebServiceAddress As String = "Http://webservice.example/projectws.svc"

    ''' <summary>
    ''' Created with the module, before any form: lists capture it in their field initialisers.
    ''' </summary>
    Public ProjectEvents As ProjectEventHandlerClass = New ProjectEventHandlerClass

    Public ProjectWS As pws.ProjectWSClient

    ''' <summary>
    ''' Web service address from the global setting (SETTING_Global 808810301) + "/projectws.svc",
    ''' or the built-in default when the setting is empty.
    ''' </summary>
    Public Function ProjectWSAddress() As String
        Dim url As String = ProjectSetting.System.WebService.WebServiceURL
        If Trim(url) = "" Then
            Return DefaultWebServiceAddress
        Else
            Return url & "/projectws.svc"
        End If
    End Function

    ''' <summary>
    ''' SOAP 1.1 binding of the service; files travel in 32 KB blocks, the file list may be long.
    ''' </summary>
    Public Function ProjectWSBinding() As Channels.Binding
        Dim b As New BasicHttpBinding
        b.Name = "BasicHttpBinding_IProjectWS"
        b.MaxReceivedMessageSize = 16777216
        b.MaxBufferSize = 16777216
        b.ReaderQuotas.MaxArrayLength = 16777216
        b.ReaderQuotas.MaxStringContentLength = 16777216
        Return b
    End Function

    ''' <summary>
    ''' Creates the shared event handler if missing and the web service client at the address from the
    ''' global settings (the database must be connected). Called once the user has signed in.
    ''' </summary>
    Public Sub InitProjectWS()
        If ProjectEvents Is Nothing Then ProjectEvents = New ProjectEventHandlerClass
        If ProjectWS IsNot Nothing Then
            ProjectWS.Abort()
        End If
        ProjectWS = New pws.ProjectWSClient(ProjectWSBinding, New EndpointAddress(ProjectWSAddress))
    End Sub

End Module
