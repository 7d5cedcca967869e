' Exposes PBX-related configuration as shared properties, each backed by one row of
' Z_SYSTEM_GLOBAL_SETTING and keyed by a fixed SET_ID. Every getter runs a single-value SELECT on
' the shared NETCore.Database.Connection, converts the result (Val for numbers and enums, Trim for
' most strings), releases the command through NETCore.Database.Close and returns. Nothing is
' cached, so each read goes to the database. Every setter first calls Service.VerifySetID with the
' row's id and a default string, then runs an UPDATE on that same SET_ID, so the id used in the
' getter, the setter and the VerifySetID call must stay identical. One read-only property counts
' rows in NETCOM_PhoneLines instead of reading a setting.
Imports System.Data.SqlClient
Imports Core.hardware.PBX

Namespace Setting
''' <summary>
''' Holds no instance state: all members are Shared, and each get or set is a separate round trip.
''' Callers that read a value several times in a loop pay one query per read.
''' </summary>
Public class SettingForPBX
   ''' <summary>
   ''' Stores the enum as its underlying number. CStr on an enum yields digits, for example "2"
   ''' rather than a member name, which is exactly what Val in the getter can parse back.
   ''' </summary>
   Public Shared Property UsedPBXInterfaceType() As Core.hardware.PBX.PBXInterfaceType
      Get
         ' The nolock hint reads without taking shared locks, so this read can return a value from
         ' another transaction that has not committed yet.
         Dim command As SQLCommand = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000001", NETCore.Database.Connection)
         ' ExecuteScalar returns Nothing when no row has this SET_ID. Appending "" turns that into
         ' "", and Val("") gives 0, so a missing row reads as the enum member with value 0 instead
         ' of raising an error.
         Dim Iret As Core.hardware.PBX.PBXInterfaceType = Val(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As Core.hardware.PBX.PBXInterfaceType)
         ' Runs before the UPDATE with the id and "0". The UPDATE changes only rows that already
         ' exist, so the order matters if VerifySetID is what puts the row in place.
         Call Service.VerifySetID(30000001, "0")
         Dim command As SqlClient.SqlCommand
         ' The numeric enum text is written into the SQL string between quotes. The stored value
         ' is therefore always digits for values produced by CStr on the enum.
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & CStr( Value ) & "' where SET_ID=30000001", NETCore.Database.Connection)
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Same enum round trip as UsedPBXInterfaceType, on row 30000002, with "1" handed to VerifySetID
   ''' instead of "0".
   ''' </summary>
   Public Shared Property NexspanInterfaceType() As Core.hardware.PBX.NexspanInterfaceType
      Get
         Dim command As SQLCommand = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000002", NETCore.Database.Connection)
         Dim Iret As Core.hardware.PBX.NexspanInterfaceType = Val(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As Core.hardware.PBX.NexspanInterfaceType)
         Call Service.VerifySetID(30000002, "1")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & CStr(Value) & "' where SET_ID=30000002", NETCore.Database.Connection)
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Returned as the raw trimmed string. No address format is checked on read or write, so any
   ''' text stored here comes back as is.
   ''' </summary>
   Public Shared Property NexspanIPAdress() As String
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000003", NETCore.Database.Connection)
         ' Trim removes padding around the stored text. A value saved as " " reads back as "", and
         ' a missing row also reads as "".
         Dim Iret As String = Trim(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000003, "127.0.0.1")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000003", NETCore.Database.Connection)
         ' Appending "" turns a Nothing argument into an empty string before it is bound. The
         ' parameter therefore always carries a string, and any quotes in the value are stored
         ' literally.
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Kept as a String even though it names a port. Callers must convert it themselves, and a
   ''' non-numeric stored value comes back unchanged.
   ''' </summary>
   Public Shared Property NexspanTCPPort() As String
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000004", NETCore.Database.Connection)
         Dim Iret As String = Trim(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000004, "3511")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000004", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Read back through Val, so the stored text "8" gives 8, while "abc" or a missing row gives 0.
   ''' </summary>
   Public Shared Property NexspanLicenceCount() As Integer
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000013", NETCore.Database.Connection)
         ' Val returns a Double, and the implicit conversion to Integer rounds it. For example, a
         ' stored "7.6" reads as 8.
         Dim Iret As Integer = Val(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As Integer)
         Call Service.VerifySetID(30000013, "8")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=30000013", NETCore.Database.Connection)
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Not a stored setting: it counts the active rows in NETCOM_PhoneLines whose PbxType is 2. It
   ''' can be compared with NexspanLicenceCount, but nothing here enforces that limit.
   ''' </summary>
   Public Shared ReadOnly Property NexspanUsedLicenceCount() As Integer
      Get
         Dim command As SQLCommand
         ' The literal 2 is concatenated into the SQL as a number. COUNT always returns one row,
         ' so with no matching lines the result is 0, not Nothing.
         command = New SqlClient.SqlCommand("SELECT Count(ID) as Pocet from NETCOM_PhoneLines  with (nolock) where PbxType=" & 2 & " AND Is_Active=1", NETCore.Database.Connection)
         Dim Iret As Integer = Val(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
   End Property

   ''' <summary>
   ''' Same trimmed-string pattern on row 30000005. Leading and trailing spaces in a stored user
   ''' name are lost on read.
   ''' </summary>
   Public Shared Property NexspanUser() As String
      Get
         Dim command As SQLCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000005", NETCore.Database.Connection)
         Dim Iret As String = Trim(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000005, " ")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000005", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Unlike the ThreeCX password properties, this getter trims its value. A password stored with
   ''' surrounding spaces therefore reads back shorter than it was written.
   ''' </summary>
   Public Shared Property NexspanPassword() As String
      Get
         Dim command As SQLCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000006", NETCore.Database.Connection)
         Dim Iret As String = Trim(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000006, " ")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000006", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Integer setting on row 30000007, with "20000" handed to VerifySetID. No unit or range is
   ''' checked here: 0 and negative values are stored and returned unchanged.
   ''' </summary>
   Public Shared Property NexspanCheckTime() As Integer
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000007", NETCore.Database.Connection)
         Dim Iret As Integer = Val(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As Integer)
         Call Service.VerifySetID(30000007, "20000")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=30000007", NETCore.Database.Connection)
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Trimmed prefix string. An empty or all-space stored value reads as "", so callers cannot tell
   ''' an unset prefix from a deliberately empty one.
   ''' </summary>
   Public Shared Property NexspanPrefixLocal() As String
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000008", NETCore.Database.Connection)
         Dim Iret As String = Trim(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000008, " ")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000008", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   Public Shared Property NexspanPrefixInternational() As String
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000009", NETCore.Database.Connection)
         Dim Iret As String = Trim(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000009, " ")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000009", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Integer digit count on row 30000010, with "3" handed to VerifySetID. A missing row reads as
   ''' 0, and this getter applies no fallback default.
   ''' </summary>
   Public Shared Property NexspanExtensionDigits() As Integer
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000010", NETCore.Database.Connection)
         Dim Iret As Integer = Val(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As Integer)
         Call Service.VerifySetID(30000010, "3")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=30000010", NETCore.Database.Connection)
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Same Val-based integer pattern on row 30000011, with "9" handed to VerifySetID.
   ''' </summary>
   Public Shared Property NexspanPhoneNumberDigits() As Integer
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000011", NETCore.Database.Connection)
         Dim Iret As Integer = Val(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As Integer)
         Call Service.VerifySetID(30000011, "9")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=30000011", NETCore.Database.Connection)
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Kept as a trimmed string, so leading zeros survive. For example, "0420" reads back as "0420",
   ''' whereas Val would have dropped them.
   ''' </summary>
   Public Shared Property NexspanCountryCode() As String
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000012", NETCore.Database.Connection)
         Dim Iret As String = Trim(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000012, "420")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000012", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Integer port whose getter substitutes a default when the stored value parses to zero.
   ''' </summary>
   Public Shared Property ThreeCX_ConfTCPPort() As Integer
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000020", NETCore.Database.Connection)
         Dim Iret As Integer = Val(command.ExecuteScalar() & "")
         ' Zero covers three cases here: a missing row, non-numeric text, and a stored "0". For
         ' example, "" gives Val 0 and the getter returns 5485, and writing 0 through the setter
         ' also reads back as 5485.
         If Iret = 0 Then Iret = 5485
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As Integer)
         ' The string passed to VerifySetID matches the getter's fallback of 5485, so both paths
         ' agree on the same port.
         Call Service.VerifySetID(30000020, "5485")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=30000020", NETCore.Database.Connection)
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Trimmed string on row 30000021, with an empty string handed to VerifySetID.
   ''' </summary>
   Public Shared Property ThreeCX_ConfUser() As String
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000021", NETCore.Database.Connection)
         Dim Iret As String = Trim(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000021, "")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000021", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Returns the stored text without Trim, so leading and trailing spaces are kept exactly as
   ''' written. A missing row still reads as "".
   ''' </summary>
   Public Shared Property ThreeCX_ConfPassword() As String
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000022", NETCore.Database.Connection)
         ' The only conversion is Nothing to "" by concatenation. Any other value comes back byte
         ' for byte as stored.
         Dim Iret As String = command.ExecuteScalar() & ""
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000022, "")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000022", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property
   ''' <summary>
   ''' Same zero-fallback port pattern as ThreeCX_ConfTCPPort, on row 30000023 with default 5482.
   ''' </summary>
   Public Shared Property ThreeCX_SLTCPPort() As Integer
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000023", NETCore.Database.Connection)
         Dim Iret As Integer = Val(command.ExecuteScalar() & "")
         ' A stored "0", blank text or a missing row all read as 5482, so this property can never
         ' return 0.
         If Iret = 0 Then Iret = 5482
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As Integer)
         Call Service.VerifySetID(30000023, "5482")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=30000023", NETCore.Database.Connection)
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Trimmed user string on row 30000024, with an empty string handed to VerifySetID.
   ''' </summary>
   Public Shared Property ThreeCX_SLUser() As String
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000024", NETCore.Database.Connection)
         Dim Iret As String = Trim(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000024, "")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000024", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Untrimmed like ThreeCX_ConfPassword, so surrounding spaces are part of the returned value.
   ''' </summary>
   Public Shared Property ThreeCX_SLPassword() As String
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000025", NETCore.Database.Connection)
         Dim Iret As String = command.ExecuteScalar() & ""
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000025, "")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000025", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Zero-fallback port on row 30000026, with default 5480 used both in the getter and in the
   ''' VerifySetID call.
   ''' </summary>
   Public Shared Property ThreeCX_DBTCPPort() As Integer
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000026", NETCore.Database.Connection)
         Dim Iret As Integer = Val(command.ExecuteScalar() & "")
         ' For example, stored text "abc" gives Val 0 and the getter returns 5480, while "1433"
         ' returns 1433 unchanged.
         If Iret = 0 Then Iret = 5480
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As Integer)
         Call Service.VerifySetID(30000026, "5480")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=30000026", NETCore.Database.Connection)
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Trimmed user string on row 30000027.
   ''' </summary>
   Public Shared Property ThreeCX_DBUser() As String
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000027", NETCore.Database.Connection)
         Dim Iret As String = Trim(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000027, "")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000027", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Untrimmed string on row 30000028. It follows the same no-Trim rule as the other ThreeCX
   ''' password getters.
   ''' </summary>
   Public Shared Property ThreeCX_DBPassword() As String
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000028", NETCore.Database.Connection)
         Dim Iret As String = command.ExecuteScalar() & ""
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000028, "")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000028", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Trimmed string on row 30000031. Its setter hands an empty string to VerifySetID, unlike the
   ''' Nexspan prefix setters, which hand over " ".
   ''' </summary>
   Public Shared Property ThreeCX_LocalPrefix() As String
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000031", NETCore.Database.Connection)
         Dim Iret As String = Trim(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000031, "")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000031", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Trimmed string on row 30000032, with "00" handed to VerifySetID. Because it stays a string,
   ''' the leading zeros are kept.
   ''' </summary>
   Public Shared Property ThreeCX_InternationalPrefix() As String
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000032", NETCore.Database.Connection)
         Dim Iret As String = Trim(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As String)
         Call Service.VerifySetID(30000032, "00")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=30000032", NETCore.Database.Connection)
         command.Parameters.AddWithValue("@Value", Value & "")
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Integer on row 30000033, with "3" handed to VerifySetID. A zero result is returned as 0,
   ''' because no fallback is applied here.
   ''' </summary>
   Public Shared Property ThreeCX_ExtensionDigits() As Integer
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000033", NETCore.Database.Connection)
         Dim Iret As Integer = Val(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As Integer)
         Call Service.VerifySetID(30000033, "3")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=30000033", NETCore.Database.Connection)
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Stores the flag as the text "1" or "0". The getter treats only a value that parses to exactly
   ''' 1 as True.
   ''' </summary>
   Public Shared Property ThreeCX_DeniedLastAgentLogoutFromQueue() As Boolean
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000034", NETCore.Database.Connection)
         Dim bRet As Boolean
         ' Val decides the result. "1" and "1.0" give True, while "2", "true", "" and a missing
         ' row all give False.
         If Val(command.ExecuteScalar() & "") = 1 Then bRet = True Else bRet = False
         Call NETCore.Database.Close(command)
         Return bRet
      End Get
      Set(ByVal Value As Boolean)
         Call Service.VerifySetID(30000034, "0")
         Dim command As SqlClient.SqlCommand
         ' IIf returns the Object 1 or 0, and concatenation turns it into "1" or "0". That is the
         ' exact form the getter tests for.
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value = True, 1, 0) & "' where SET_ID=30000034", NETCore.Database.Connection)
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

   ''' <summary>
   ''' Integer on row 30000035. The getter mirrors NexspanPhoneNumberDigits, and a missing row reads
   ''' as 0.
   ''' </summary>
   Public Shared Property ThreeCX_PhoneNumberDigits() As Integer
      Get
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=30000035", NETCore.Database.Connection)
         Dim Iret As Integer = Val(command.ExecuteScalar() & "")
         Call NETCore.Database.Close(command)
         Return Iret
      End Get
      Set(ByVal Value As Integer)
         ' "9" handed to VerifySetID is the same string used for the Nexspan phone-number digit
         ' count on row 30000011.
         Call Service.VerifySetID(30000035, "9")
         Dim command As SqlClient.SqlCommand
         command = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=30000035", NETCore.Database.Connection)
         command.ExecuteNonQuery()
         Call NETCore.Database.Close(command)
      End Set
   End Property

End Class
End Namespace
