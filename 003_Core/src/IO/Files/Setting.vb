' Keeps one global three-way choice, Keep, Delete or Question, in the Z_SYSTEM_GLOBAL_SETTING row
' whose SET_ID is 22001. It is read and written only through the shared AutoOriginDelete property,
' and instances hold no state.
Namespace IO.Files
    Public Class Setting

        ''' <summary>
        ''' The numbers match the values stored in SET_VALUE, and the getter maps them back one to
        ''' one.
        ''' </summary>
        Enum OriginDeleteType
            Keep = 1
            Delete = 2
            Question = 3
        End Enum


        Public Shared Property AutoOriginDelete() As OriginDeleteType
            Get
                Dim Typ As OriginDeleteType
                Dim RS As ADODB.Recordset = New ADODB.Recordset
                RS.Open("SELECT * FROM Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID=22001", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If RS.EOF = False Then
                    ' Appending "" before Val turns NULL into 0. A value of 0 or any number other
                    ' than 1, 2 or 3 falls to Keep, as does a missing row.
                    Select Case Val(RS("SET_VALUE").Value & "")
                        Case 1
                            Typ = OriginDeleteType.Keep
                        Case 2
                            Typ = OriginDeleteType.Delete
                        Case 3
                            Typ = OriginDeleteType.Question
                        Case Else
                            Typ = OriginDeleteType.Keep
                    End Select

                Else
                    Typ = OriginDeleteType.Keep
                End If

                RS.Close()
                RS = Nothing
                Return Typ
            End Get
            Set(ByVal typ As OriginDeleteType)
                Dim RS As ADODB.Recordset = New ADODB.Recordset
                RS.Open("SELECT * FROM Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID=22001", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' Only an existing row is updated. With no row the value is dropped without error,
                ' and the getter keeps returning Keep.
                If RS.EOF = False Then
                    RS("SET_VALUE").Value = typ
                    RS.Update()
                End If
                RS.Close()
                RS = Nothing
            End Set
        End Property

        Sub New()
            MyBase.New()
        End Sub

    End Class


End Namespace
