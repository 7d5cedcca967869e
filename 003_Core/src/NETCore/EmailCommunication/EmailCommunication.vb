' Models an outgoing email and either hands it to one registered handler object for display or
' sends it directly through MailServices.sendmail. EmailMessage carries the SMTP sender setting,
' the addresses, the text and an AttachmentList of AttachmentItem objects keyed by full path.
' Email.SetNew must be called first with an object implementing IEmail, because every Email
' instance forwards both ShowNewMessage overloads to the one object stored in
' IxlezaInterfaceClass_Email. The shared SendMessage functions do not use that object. They join
' the attachment paths into one string and pass it to sendmail.
Namespace NETCore.EmailCommunication
#Region "Objekt emailu"
''' <summary>
''' String fields start empty and the attachment list starts as a new empty list. Reading
''' Attachments.ComaSeparatedPaths on a message built without an attachment argument therefore gives
''' "" rather than failing.
''' </summary>
Public Class EmailMessage
    Private iSender As Core.Settings.SMTPSetting = Nothing
    Private iRecipient As String = ""
    Private iRecipientCopy As String = ""
    Private iSubject As String = ""
    Private iContent As String = ""
    Private iAttachList As New NETCore.EmailCommunication.AttachmentList

    Public Sub New()
    End Sub

    Public Sub New(ByVal Sender As Core.Settings.SMTPSetting, ByVal Recipient As String, ByVal Subject As String, ByVal Content As String)
        iRecipient = Recipient
        iSubject = Subject
        iContent = Content
        iSender = Sender
    End Sub

    ''' <summary>
    ''' Keeps the caller's list object instead of the default one. Passing Nothing makes SendMessage
    ''' fail when it reads Attachments.ComaSeparatedPaths.
    ''' </summary>
    Public Sub New(ByVal Sender As Core.Settings.SMTPSetting, ByVal Recipient As String, ByVal Subject As String, ByVal Content As String, ByVal Attachments As NETCore.EmailCommunication.AttachmentList)
        iRecipient = Recipient
        iSubject = Subject
        iContent = Content
        iAttachList = Attachments
        iSender = Sender
    End Sub

    Public Property Sender() As Core.Settings.SMTPSetting
        Get
            Return iSender
        End Get
        Set(ByVal value As Core.Settings.SMTPSetting)
            iSender = value
        End Set
    End Property
    Public Property Recipient() As String
        Get
            Return iRecipient
        End Get
        Set(ByVal value As String)
            iRecipient = value
        End Set
    End Property
    Public Property RecipientCopy() As String
        Get
            Return iRecipientCopy
        End Get
        Set(ByVal value As String)
            iRecipientCopy = value
        End Set
    End Property
    Public Property Subject() As String
        Get
            Return iSubject
        End Get
        Set(ByVal value As String)
            iSubject = value
        End Set
    End Property
    Public Property Content() As String
        Get
            Return iContent
        End Get
        Set(ByVal value As String)
            iContent = value
        End Set
    End Property
    Public Property Attachments() As NETCore.EmailCommunication.AttachmentList
        Get
            Return iAttachList
        End Get
        Set(ByVal value As NETCore.EmailCommunication.AttachmentList)
            iAttachList = value
        End Set
    End Property
End Class

Public Class AttachmentItem
    Private iFileName As String = ""
    Private iFileFullPath As String = ""
    Public Sub New(ByVal FullPath As String)
        iFileFullPath = FullPath
        ' FileName is the text after the last backslash, so "C:\docs\a.pdf" gives "a.pdf". With no
        ' backslash, LastIndexOf returns -1, the +1 gives 0 and the whole string is kept. A path
        ' ending in a backslash gives an empty name.
        iFileName = FullPath.Substring(FullPath.LastIndexOf("\") + 1)
    End Sub
    Public ReadOnly Property FileName() As String
        Get
            Return iFileName
        End Get
    End Property
    Public ReadOnly Property FileFullPath() As String
        Get
            Return iFileFullPath
        End Get
    End Property
End Class
''' <summary>
''' Wraps a VB Collection, whose positions are 1-based: Item(1) is the first attachment and Item(0)
''' is out of range.
''' </summary>
Public Class AttachmentList
    Private iList As New Microsoft.VisualBasic.Collection
    Public Sub Add(ByVal Item As NETCore.EmailCommunication.AttachmentItem)
        ' The full path is the key, so adding a second item with the same path raises an error
        ' instead of listing the file twice.
        iList.Add(Item, Item.FileFullPath)
    End Sub
    Public ReadOnly Property Count() As Integer
        Get
            Return iList.Count
        End Get
    End Property
    Default Public ReadOnly Property Item(ByVal Index As Integer) As Core.NETCore.EmailCommunication.AttachmentItem
        Get
            Return CType(iList(Index), Core.NETCore.EmailCommunication.AttachmentItem)
        End Get
    End Property
    Public Sub Clear()
        iList = New Microsoft.VisualBasic.Collection
    End Sub
    ''' <summary>
    ''' Joins the full paths with a semicolon and no leading separator. Items "C:\a.txt" and
    ''' "C:\b.txt" give "C:\a.txt;C:\b.txt", and an empty list gives "".
    ''' </summary>
    Public ReadOnly Property ComaSeparatedPaths() As String
        Get
            Dim K As String = ""
            If iList.Count = 0 Then Return ""
            For i = 1 To Count
                If i = 1 Then
                    K &= Item(i).FileFullPath
                Else
                    K &= ";" & Item(i).FileFullPath
                End If
            Next
            Return K
        End Get
    End Property
End Class
#End Region

#Region "Objekt emailu nove"
Public Class Email
    Implements Core.NETCore.EmailCommunication.IEmail
#Region "New"
    Public Class EmailRecipientSetting
        Private iEmail As String = ""
        Private iIDPartner As Integer = -1
        Public Sub New(ByVal Email As String, ByVal IDPartner As Integer)
            iEmail = Email
            iIDPartner = IDPartner
        End Sub

        Public ReadOnly Property Email() As String
            Get
                Return iEmail
            End Get
        End Property

        Public ReadOnly Property IDPartner() As Integer
            Get
                Return iIDPartner
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Must run before any ShowNewMessage call, since each call casts the stored object to IEmail.
    ''' While the slot is Nothing, or holds an object without that interface, the call fails.
    ''' </summary>
    Public Shared Sub SetNew(ByVal InterfaceClass As Object)
        IxlezaInterfaceClass_Email.iInterfaceClass = InterfaceClass
    End Sub
    ''' <summary>
    ''' Returns a new instance on every call. All instances share the one object held in
    ''' IxlezaInterfaceClass_Email.
    ''' </summary>
    Public Shared ReadOnly Property GetInterface() As NETCore.EmailCommunication.Email
        Get
            Return New Core.NETCore.EmailCommunication.Email
        End Get
    End Property
    Public Sub ShowNewMessage(ByVal msg As Core.NETCore.EmailCommunication.EmailMessage) Implements Core.NETCore.EmailCommunication.IEmail.ShowNewMessage
        CType(IxlezaInterfaceClass_Email.iInterfaceClass, Core.NETCore.EmailCommunication.IEmail).ShowNewMessage(msg)
    End Sub

    Public Sub ShowNewMessage(ByVal msg As Core.NETCore.EmailCommunication.EmailMessage, ByVal ListOfRecipients As List(Of EmailRecipientSetting)) Implements Core.NETCore.EmailCommunication.IEmail.ShowNewMessage
        CType(IxlezaInterfaceClass_Email.iInterfaceClass, Core.NETCore.EmailCommunication.IEmail).ShowNewMessage(msg, ListOfRecipients)
    End Sub
#End Region

#Region "Old"
    ''' <summary>
    ''' Sends as HTML, because the last argument is True, and returns sendmail's Boolean result.
    ''' Only Recipient is passed; RecipientCopy is not. The overload below lets the caller pass
    ''' False for plain text.
    ''' </summary>
    Public Shared Function SendMessage(ByVal msg As NETCore.EmailCommunication.EmailMessage) As Boolean
        Return Core.Communication.Mail.MailServices.sendmail(msg.Sender, msg.Recipient, msg.Subject, msg.Content, msg.Attachments.ComaSeparatedPaths, True)
    End Function
    Public Shared Function SendMessage(ByVal msg As NETCore.EmailCommunication.EmailMessage, ByVal IsHtml As Boolean) As Boolean
        Return Core.Communication.Mail.MailServices.sendmail(msg.Sender, msg.Recipient, msg.Subject, msg.Content, msg.Attachments.ComaSeparatedPaths, IsHtml)
    End Function
#End Region
End Class
''' <summary>
''' One process-wide slot shared by every Email instance. SetNew overwrites it, so the last
''' registered object receives all calls.
''' </summary>
Public Module IxlezaInterfaceClass_Email
    Public iInterfaceClass As Object = Nothing
End Module
#End Region
End Namespace
