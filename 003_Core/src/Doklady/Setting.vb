' Reads and writes settings held in the database: four binary sound settings through the ADO
' connection given to each instance, and a shared printed-form choice through Database.Connection.
' Each binary property opens a recordset on GLOBAL_Setting_Binarydata, keyed by its own property
' name, and converts the Data column to or from a stream or a file. When no row matches, a getter
' returns Nothing and a setter writes nothing, since setters only update existing rows. The
' connection must be open before any property is used, because this class neither opens nor closes
' it.
Imports ADODB
Imports Core.NETCore
Imports Core.CurrentConnection
Imports Core.Doklady.Enums

Namespace Doklady
Public Class Setting
	''' <summary>
	''' Every binary property of this instance runs its recordset on this connection.
	''' </summary>
	Private ADO As ADODB.Connection = Nothing

	Public Sub New(ByVal AdoCn As ADODB.Connection)
		ADO = AdoCn
	End Sub

	''' <summary>
	''' Each access builds a new instance, so two reads give two objects over the same connection.
	''' </summary>
	Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Setting
		Get
			Return New Setting(AdoCn)
		End Get
	End Property

	''' <summary>
	''' Takes mdCurrent.ADO at the moment of access, so only instances created after that connection
	''' changes will use the new one.
	''' </summary>
	Public Shared ReadOnly Property DefaultInstance() As Setting
		Get
			Return New Setting(mdCurrent.ADO)
		End Get
	End Property

	Public Property BarcodeAcceptedSound As System.IO.Stream
		Get
			Dim rec As New Recordset
			' The row key is the property's name, such as "BarcodeAcceptedSound", read from the running
			' accessor's name without its get_ or set_ prefix, so getter and setter use the same row.
			rec.Open("SELECT * FROM GLOBAL_Setting_Binarydata WHERE PropertyName Like '" & System.Reflection.MethodInfo.GetCurrentMethod.Name.Substring(4) & "'", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
			If Not rec.EOF Then
				' Assigning to the property's own name sets the getter's return value without
				' leaving, so the recordset is still closed below.
				BarcodeAcceptedSound = IO.Converter.ByteToStream(rec.Fields("Data").Value)
			Else
				BarcodeAcceptedSound = Nothing
			End If
			rec.Close()
			rec = Nothing
		End Get
		Set(ByVal value As System.IO.Stream)
			Dim rec As New Recordset
			' Optimistic locking lets Data be changed and saved by Update, which the getter's
			' read-only lock would refuse.
			rec.Open("SELECT * FROM GLOBAL_Setting_Binarydata WHERE PropertyName Like '" & System.Reflection.MethodInfo.GetCurrentMethod.Name.Substring(4) & "'", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
			If Not rec.EOF Then
				rec.Fields("Data").Value = IO.Converter.StreamToByte(value)
				rec.Update()
			End If
			rec.Close()
			rec = Nothing
		End Set
	End Property

	Public Property BarcodeErrorSound As System.IO.Stream
		Get
			Dim rec As New Recordset
			rec.Open("SELECT * FROM GLOBAL_Setting_Binarydata WHERE PropertyName Like '" & System.Reflection.MethodInfo.GetCurrentMethod.Name.Substring(4) & "'", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
			If Not rec.EOF Then
				' The stream is built before rec is closed, since Data can't be read from a closed
				' recordset.
				Dim result As System.IO.Stream = IO.Converter.ByteToStream(rec.Fields("Data").Value)
				rec.Close()
				rec = Nothing
				Return result
			Else
				rec.Close()
				rec = Nothing
				Return Nothing
			End If
		End Get
		Set(ByVal value As System.IO.Stream)
			Dim rec As New Recordset
			rec.Open("SELECT * FROM GLOBAL_Setting_Binarydata WHERE PropertyName Like '" & System.Reflection.MethodInfo.GetCurrentMethod.Name.Substring(4) & "'", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
			If Not rec.EOF Then
				rec.Fields("Data").Value = IO.Converter.StreamToByte(value)
				rec.Update()
			End If
			rec.Close()
			rec = Nothing
		End Set
	End Property

	''' <summary>
	''' Destination is passed with the stored bytes to ByteToFile, and that call's result is what
	''' the getter returns.
	''' </summary>
	Public Property BarcodeAcceptedSound(ByVal Destination As String) As String
		Get
			Dim rec As New Recordset
			' This keys on the property's name too, so it reads and writes the stream variant's row.
			rec.Open("SELECT * FROM GLOBAL_Setting_Binarydata WHERE PropertyName Like '" & System.Reflection.MethodInfo.GetCurrentMethod.Name.Substring(4) & "'", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
			If Not rec.EOF Then
				BarcodeAcceptedSound = IO.Converter.ByteToFile(rec.Fields("Data").Value, Destination)
			Else
				BarcodeAcceptedSound = Nothing
			End If
			rec.Close()
			rec = Nothing
		End Get
		Set(ByVal value As String)
			Dim rec As New Recordset
			rec.Open("SELECT * FROM GLOBAL_Setting_Binarydata WHERE PropertyName Like '" & System.Reflection.MethodInfo.GetCurrentMethod.Name.Substring(4) & "'", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
			If Not rec.EOF Then
				' In this setter value is a file path, and FileToByte turns it into the bytes that
				' are stored.
				rec.Fields("Data").Value = IO.Converter.FileToByte(value)
				rec.Update()
			End If
			rec.Close()
			rec = Nothing
		End Set
	End Property


	Public Property BarcodeErrorSound(ByVal Destination As String) As String
		Get
			Dim rec As New Recordset
			rec.Open("SELECT * FROM GLOBAL_Setting_Binarydata WHERE PropertyName Like '" & System.Reflection.MethodInfo.GetCurrentMethod.Name.Substring(4) & "'", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
			If Not rec.EOF Then
				BarcodeErrorSound = IO.Converter.ByteToFile(rec.Fields("Data").Value, Destination)
			Else
				BarcodeErrorSound = Nothing
			End If
			rec.Close()
			rec = Nothing
		End Get
		Set(ByVal value As String)
			Dim rec As New Recordset
			rec.Open("SELECT * FROM GLOBAL_Setting_Binarydata WHERE PropertyName Like '" & System.Reflection.MethodInfo.GetCurrentMethod.Name.Substring(4) & "'", ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
			If Not rec.EOF Then
				rec.Fields("Data").Value = IO.Converter.FileToByte(value)
				rec.Update()
			End If
			rec.Close()
			rec = Nothing
		End Set
	End Property

	''' <summary>
	''' As a Shared property it runs against Database.Connection rather than any instance's ADO
	''' connection, and typ's integer value selects the Set_ID row.
	''' </summary>
	Public Shared Property VychoziTiskopis(ByVal typ As VychoziTiskopisy) As TypCeny
		Get
			'necham default vychozi tiskopis na ADO. provadim to v SQL, nechci stavet celou architekturu 
			'do starych bastlu

			Dim cmdSetting As New SqlClient.SqlCommand("SELECT Set_Value FROM Z_SYSTEM_GLOBAL_SETTING WHERE Set_ID=" & CInt(typ), Database.Connection)
			' ExecuteScalar gives Nothing when no row matches, and appending "" turns that or a
			' DBNull into an empty string, which Val reads as 0; a Set_Value of "2" gives 2.
			Dim tiskopis As TypCeny = CInt(Val(cmdSetting.ExecuteScalar & ""))
			Database.Close(cmdSetting)
			' A stored value equal to VcetneDPH is returned as -1 instead.
			If tiskopis = TypCeny.VcetneDPH Then tiskopis = -1
			Return tiskopis
		End Get
		Set(ByVal Value As TypCeny)
			' Set_Value is written as the text of the enum's integer, the form the getter parses
			' back with Val.
			Dim cmdSetting As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & CInt(Value) & "' WHERE SET_ID=" & CInt(typ), Database.Connection)
			cmdSetting.ExecuteNonQuery()
			Database.Close(cmdSetting)

		End Set
	End Property
End Class
End Namespace
