' Defines the data contracts exchanged with the project web service: a status and error-text pair,
' a file's metadata record, a downloaded block of bytes with its status, and a list of files with
' its status. The two composite replies each embed a wsResponse, and a File received from
' GetFileInfo or inside a FileList can be handed back to DownloadFileBlock. Each type implements
' IExtensibleDataObject, so elements the server sends that have no matching member are kept and
' written out again if the object is sent back. Each property setter raises PropertyChanged only
' when the new value differs from the stored one. The contract Name and Namespace strings must
' match the server's exactly for messages to deserialize.
Option Strict On
Option Explicit On


Namespace pws
    
    ''' <summary>
    ''' Status and error text returned by the upload, delete and mail-free file operations, and
    ''' embedded in DownloadFileBlockResponse and FileList. Because Name is fixed in the attribute,
    ''' renaming the class does not change the wire contract, but editing the Name or Namespace
    ''' strings does.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="wsResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/IXLEZA_Project_WS.Classes"),  _
     System.SerializableAttribute()>  _
    Public Class wsResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements that the DataContractSerializer read but could not map to a member;
        ''' NonSerialized leaves it out of formatter-based serialization under the Serializable
        ''' attribute.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization tolerate a stream without this field,
        ''' which is then left as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrTextField As String
        
        ''' <summary>
        ''' Stays 0 when the element is absent from the reply; the meaning of the values is set by
        ''' the server and is not interpreted here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatusField As Integer
        
        ''' <summary>
        ''' Browsable(False) keeps the extension data out of property grids and designer binding
        ''' lists.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the XML element is named after the property, "ErrText"; renaming the
        ''' property therefore changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErrText() As String
            Get
                Return Me.ErrTextField
            End Get
            Set
                ' Strings are compared by reference, so assigning a different instance with equal
                ' text still counts as a change and raises the event, while re-assigning the same
                ' instance does nothing.
                If (Object.ReferenceEquals(Me.ErrTextField, value) <> true) Then
                    Me.ErrTextField = value
                    Me.RaisePropertyChanged("ErrText")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Status() As Integer
            Get
                Return Me.StatusField
            End Get
            Set
                ' Value comparison: assigning 0 when Status is already 0 raises no event.
                If (Me.StatusField.Equals(value) <> true) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised synchronously on whatever thread runs the setter, including the serializer's
        ''' thread while a reply is being read.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed in must match a property name exactly, or bound controls will not
        ''' refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Metadata for one stored file. It is returned by GetFileInfo, appears as the elements of
    ''' FileList.Items, and is the argument that DownloadFileBlock takes to identify what to read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="File", [Namespace]:="http://schemas.datacontract.org/2004/07/IXLEZA_Project_WS.Classes"),  _
     System.SerializableAttribute()>  _
    Public Class File
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileDescField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileExtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileFullStoragePathField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileNameField As String
        
        ''' <summary>
        ''' A Long, so sizes over 2 GB fit; this agrees with the Long TotalSize and Offset used by
        ''' the client calls.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileSizeField As Long
        
        ''' <summary>
        ''' ID is the value that GetFileInfo and DeleteFile take to select this file.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDProjectField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDProjectItemField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDUserField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RelativePathField As String
        
        ''' <summary>
        ''' Left at Date.MinValue when the element is missing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UploadDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserNameField As String
        
        ''' <summary>
        ''' Defaults to False when the element is missing, so a record without it reads as not
        ''' valid.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValidField As Boolean
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileDesc() As String
            Get
                Return Me.FileDescField
            End Get
            Set
                ' Same reference comparison as the other string setters: assigning an equal but
                ' separate string still raises FileDesc.
                If (Object.ReferenceEquals(Me.FileDescField, value) <> true) Then
                    Me.FileDescField = value
                    Me.RaisePropertyChanged("FileDesc")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileExt() As String
            Get
                Return Me.FileExtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FileExtField, value) <> true) Then
                    Me.FileExtField = value
                    Me.RaisePropertyChanged("FileExt")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileFullStoragePath() As String
            Get
                Return Me.FileFullStoragePathField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FileFullStoragePathField, value) <> true) Then
                    Me.FileFullStoragePathField = value
                    Me.RaisePropertyChanged("FileFullStoragePath")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileName() As String
            Get
                Return Me.FileNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FileNameField, value) <> true) Then
                    Me.FileNameField = value
                    Me.RaisePropertyChanged("FileName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileSize() As Long
            Get
                Return Me.FileSizeField
            End Get
            Set
                ' Long.Equals compares values, so setting the same size again, for example 1048576
                ' over 1048576, raises nothing.
                If (Me.FileSizeField.Equals(value) <> true) Then
                    Me.FileSizeField = value
                    Me.RaisePropertyChanged("FileSize")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' IDField.Equals(value) compares the numbers themselves, so re-assigning the
                ' current ID raises no event.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IDProject() As Integer
            Get
                Return Me.IDProjectField
            End Get
            Set
                If (Me.IDProjectField.Equals(value) <> true) Then
                    Me.IDProjectField = value
                    Me.RaisePropertyChanged("IDProject")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IDProjectItem() As Integer
            Get
                Return Me.IDProjectItemField
            End Get
            Set
                If (Me.IDProjectItemField.Equals(value) <> true) Then
                    Me.IDProjectItemField = value
                    Me.RaisePropertyChanged("IDProjectItem")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IDUser() As Integer
            Get
                Return Me.IDUserField
            End Get
            Set
                If (Me.IDUserField.Equals(value) <> true) Then
                    Me.IDUserField = value
                    Me.RaisePropertyChanged("IDUser")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RelativePath() As String
            Get
                Return Me.RelativePathField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RelativePathField, value) <> true) Then
                    Me.RelativePathField = value
                    Me.RaisePropertyChanged("RelativePath")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UploadDate() As Date
            Get
                Return Me.UploadDateField
            End Get
            Set
                ' DateTime.Equals compares ticks and ignores Kind, so assigning the same instant
                ' marked Local instead of Utc raises no event and keeps the old Kind.
                If (Me.UploadDateField.Equals(value) <> true) Then
                    Me.UploadDateField = value
                    Me.RaisePropertyChanged("UploadDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserName() As String
            Get
                Return Me.UserNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UserNameField, value) <> true) Then
                    Me.UserNameField = value
                    Me.RaisePropertyChanged("UserName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Valid() As Boolean
            Get
                Return Me.ValidField
            End Get
            Set
                ' Assigning False to a record that is already invalid is a no-op.
                If (Me.ValidField.Equals(value) <> true) Then
                    Me.ValidField = value
                    Me.RaisePropertyChanged("Valid")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each contract class declares its own event and raiser instead of sharing a base class,
        ''' so subscribers attach per object.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One block of a download: the bytes that were read plus the status of the read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DownloadFileBlockResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/IXLEZA_Project_WS.Classes"),  _
     System.SerializableAttribute()>  _
    Public Class DownloadFileBlockResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The getter returns this array itself, not a copy, so a caller that edits it changes the
        ''' object's contents.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField() As Byte
        
        ''' <summary>
        ''' Carries the per-call status alongside the bytes; it may be Nothing when the element is
        ''' absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseField As wsResponse
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Data() As Byte()
            Get
                Return Me.DataField
            End Get
            Set
                ' Arrays are compared by reference, so editing bytes in place raises nothing, and
                ' swapping in a separate array with identical bytes raises Data.
                If (Object.ReferenceEquals(Me.DataField, value) <> true) Then
                    Me.DataField = value
                    Me.RaisePropertyChanged("Data")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Response() As wsResponse
            Get
                Return Me.ResponseField
            End Get
            Set
                ' Reference comparison: a new wsResponse with the same Status and ErrText still
                ' counts as a change.
                If (Object.ReferenceEquals(Me.ResponseField, value) <> true) Then
                    Me.ResponseField = value
                    Me.RaisePropertyChanged("Response")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A page of file records for one project item, paired with the status of the listing call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FileList", [Namespace]:="http://schemas.datacontract.org/2004/07/IXLEZA_Project_WS.Classes"),  _
     System.SerializableAttribute()>  _
    Public Class FileList
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Stays Nothing when the element is absent, which is distinct from an empty array; callers
        ''' that loop over Items need to handle both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ItemsField() As File
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseField As wsResponse
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Items() As File()
            Get
                Return Me.ItemsField
            End Get
            Set
                ' Reference comparison only: adding to or replacing elements inside the existing
                ' array raises no Items event.
                If (Object.ReferenceEquals(Me.ItemsField, value) <> true) Then
                    Me.ItemsField = value
                    Me.RaisePropertyChanged("Items")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Response() As wsResponse
            Get
                Return Me.ResponseField
            End Get
            Set
                ' Set when the serializer fills the object, so handlers attached afterwards see
                ' only later changes.
                If (Object.ReferenceEquals(Me.ResponseField, value) <> true) Then
                    Me.ResponseField = value
                    Me.RaisePropertyChanged("Response")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises the event with no handlers attached as a no-op; RaiseEvent checks for subscribers
        ''' itself.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
