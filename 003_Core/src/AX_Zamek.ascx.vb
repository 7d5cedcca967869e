' Shows and toggles a lock flag on one database row. Init reads the row's flag column, sets the
' status editor's text, colour, image and button states, and raises OnDisableControls or
' OnEnableControlst. The row is chosen by iTbl, iIDZanznam and iFld, which one of the public Init
' overloads must set before the buttons are used. The Lock and Unlock buttons run a Validate_
' function, then the matching Ulozit_ method, which writes the flag, user and date columns through
' ADO, then Init again so the display matches the stored row. Info opens FrmZamek for the same
' row.
Imports ADODB
Imports Core.GlobalMethod
Imports Core.NETCore
Imports Core.Enums
''' <summary>
''' Třída pro implementaci ikony zámku v DefaultForm
''' <example>
'''  Example: use of AX_zamek
''' </example>
''' </summary>
Public Class AX_Zamek

    Enum GetProp
        LockedControls
        ShowLockedControls
    End Enum

    ''' <summary>
    ''' Raised by Init only when the row exists and its flag reads 1; the Else branch raises
    ''' OnEnableControlst instead, and a missing row raises neither.
    ''' </summary>
    Event OnDisableControls()
    Event OnEnableControlst()

    Private lc() As String


    ''' <summary>
    ''' Get and Set hand over the array reference itself, so element changes a caller makes later
    ''' are seen through this property too.
    ''' </summary>
    Public Property LockedControls1() As String()
        Get
            Return lc
        End Get
        Set(ByVal Value As String())
            lc = Value
        End Set
    End Property

    ''' <summary>
    ''' Together with iTbl and iFld this names the row that every query here selects; -1 stays in
    ''' place until an Init overload runs.
    ''' </summary>
    Private iIDZanznam As Integer = -1
    Private iTbl As DBTables = DBTables.neni
    Private iFld As DBFields = DBFields.DefaultField
    ''' <summary>
    ''' load Zamek
    ''' </summary>
    ''' <param name="IDZaznam">ID of record</param>
    ''' <remarks>IDiZaznam-index of record in data table </remarks>
    Public Sub Init(ByVal IDZaznam As Integer)
        ' Keeps whatever iTbl and iFld were set earlier, so before any three-argument call the
        ' query uses the table name from DBTables.neni.
        iIDZanznam = IDZaznam
        Init()
    End Sub
    ''' <summary>
    ''' load Zamek 
    ''' </summary>
    ''' <param name="IDZaznam">ID of record</param>
    ''' <param name="Tbl">Origin of DB table</param>
    ''' <param name="Fld">Origin of DB field</param>
    ''' <remarks>IDiZaznam-index of record in data table </remarks>
    Public Sub Init(ByVal IDZaznam As Integer, ByVal Tbl As DBTables, ByVal Fld As DBFields)
        iTbl = Tbl
        iFld = Fld
        iIDZanznam = IDZaznam
        Init()
    End Sub
    ''' <summary>
    ''' Only DefaultField and ProtocolField map to a flag column, Podepsano or PPPodepsano; the
    ''' enum's ToString gives the table name and the ID is appended to the SQL text.
    ''' </summary>
    Private Sub Init()
        Try
            Dim PodepsanoField As String = ""
            Select Case iFld
                Case DBFields.DefaultField
                    PodepsanoField = "Podepsano"
                Case DBFields.ProtocolField
                    PodepsanoField = "PPPodepsano"
            End Select
            Dim RecZamek As New Recordset
            RecZamek.Open("SELECT * from " & iTbl.ToString & " where ID=" & CStr(iIDZanznam), CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' The inner Finally closes the recordset even if a UI update throws; the outer Catch
            ' then reports the failure through RaiseErr with a localized message.
            Try
            ' With no matching row the status editor keeps its previous look and no event is
            ' raised.
            If RecZamek.EOF = False Then
                ' Appending "" turns a DBNull into "", so Val gives 0: a flag of 1 shows locked,
                ' while NULL, 0 or 2 all show unlocked.
                If Val(RecZamek.Fields(PodepsanoField).Value & "") = 1 Then

                    Me.txtStatus.Text = Translator.LocalizedStringByKey("<LS:2356#>")
                    Me.txtStatus.Appearance.ForeColor = Color.Black
                    Me.txtStatus.Appearance.Image = My.Resources.Secure
                    ' When locked only Unlock and Info are usable; the Else branch reverses this
                    ' so only Lock is usable.
                    Me.txtStatus.ButtonsRight("Unlock").Enabled = True
                    Me.txtStatus.ButtonsRight("Lock").Enabled = False
                    Me.txtStatus.ButtonsRight("Info").Enabled = True
                    RaiseEvent OnDisableControls()

                Else
                    Me.txtStatus.Text = Translator.LocalizedStringByKey("<LS:2357#>")
                    Me.txtStatus.Appearance.ForeColor = Color.Gray
                    Me.txtStatus.Appearance.Image = Nothing
                    Me.txtStatus.ButtonsRight("Unlock").Enabled = False
                    Me.txtStatus.ButtonsRight("Lock").Enabled = True
                    Me.txtStatus.ButtonsRight("Info").Enabled = False
                    RaiseEvent OnEnableControlst()

                End If
            End If
            Finally
                RecZamek.Close()
            End Try
            RecZamek = Nothing
        Catch
            NETCore.UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:2358#>"), System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub
    ''' <summary>
    ''' Set Zamek
    ''' </summary>
    Public Sub Ulozit_Zamek()
        Dim PodepsanoField As String = ""
        Dim PodepsanoIDField As String = ""
        Dim PodepsanoDatumField As String = ""
        Select Case iFld
            Case DBFields.DefaultField
                PodepsanoField = "Podepsano"
                PodepsanoIDField = "Podepsano_IDUzivatel"
                PodepsanoDatumField = "Podepsano_Datum"
            Case DBFields.ProtocolField
                PodepsanoField = "PPPodepsano"
                PodepsanoIDField = "PPPodepsano_IDUzivatel"
                PodepsanoDatumField = "PPPodepsano_Datum"
        End Select
        Dim RecZamek As New Recordset
        RecZamek.Open("SELECT * from " + iTbl.ToString + " where ID=" + CStr(iIDZanznam), CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Try
        If RecZamek.EOF = False Then
            RecZamek.Fields(PodepsanoField).Value = 1
            RecZamek.Fields(PodepsanoIDField).Value = CurrentConnection.mdCurrent.User.ID
            RecZamek.Fields(PodepsanoDatumField).Value = Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
            RecZamek.Update()
        End If
        Finally
            RecZamek.Close()
        End Try
        RecZamek = Nothing
    End Sub
    ''' <summary>
    ''' Set Odemk
    ''' </summary>
    Public Sub Ulozit_Odemk()
        Dim PodepsanoField As String = ""
        Dim PodepsanoIDField As String = ""
        Dim PodepsanoDatumField As String = ""
        Select Case iFld
            Case DBFields.DefaultField
                PodepsanoField = "Podepsano"
                PodepsanoIDField = "Podepsano_IDUzivatel"
                PodepsanoDatumField = "Podepsano_Datum"
            Case DBFields.ProtocolField
                PodepsanoField = "PPPodepsano"
                PodepsanoIDField = "PPPodepsano_IDUzivatel"
                PodepsanoDatumField = "PPPodepsano_Datum"
        End Select
        Dim RecZamek As New Recordset
        RecZamek.Open("SELECT * from " + iTbl.ToString + " where ID=" + CStr(iIDZanznam), CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If RecZamek.EOF = False Then
            RecZamek.Fields(PodepsanoField).Value = 0
            RecZamek.Fields(PodepsanoIDField).Value = -1
            RecZamek.Fields(PodepsanoDatumField).Value = DBNull.Value
            RecZamek.Update()
        End If
        RecZamek.Close()
        RecZamek = Nothing
    End Sub
    ''' <summary>
    ''' Klientsk validace pro uzamceni
    ''' </summary>
    ''' <returns>validita</returns>
    ''' <remarks>Protiva Validate pro odemykani</remarks>
    Public Function Validate_Zamek() As Boolean
        If Not MdCore.df.UZIVATELE_PotvrzeniHeslem() Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Klientsk validace pro odemknuti
    ''' </summary>
    ''' <returns>validita</returns>
    ''' <remarks>Protiva Validate pro zamykani</remarks>
    Public Function Validate_Odemk() As Boolean
        ' Non-supervisors get a message and are refused before the confirmation call is ever made.
        If Not CurrentConnection.mdCurrent.User.IsSupervisor Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2359#>"), MsgBoxStyle.Information)
            Return False
        End If
        If Not MdCore.df.UZIVATELE_PotvrzeniHeslem() Then
            Return False
        End If
        Return True

    End Function


    Private Sub txtStatus_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtStatus.EditorButtonClick
        Select Case e.Button.Key
            Case "Lock"
                ' Init runs after saving so the button states and the raised event follow the
                ' newly stored flag.
                If Validate_Zamek() Then
                    Ulozit_Zamek()
                    Init()
                End If
            Case "Unlock"
                If Validate_Odemk() Then

                    Ulozit_Odemk()
                    Init()

                End If
            Case "Info"
                ' The dialog gets the same ID, table and field as this control and is shown
                ' modally.
                Dim Info As New FrmZamek(iIDZanznam, iTbl, iFld)
                Info.ShowDialog()
        End Select


    End Sub
End Class
