Imports Core.NETCore.UserInterface.UI

Public Class AX_Predkontace

    ''' <summary>
    ''' Udalost je volana po ZMENE predkontace
    ''' </summary>
    Public Event OnChange()
    ''' <summary>
    ''' Objekt ktery je ulozen v databazi.
    ''' </summary>
    Private iUcet As New ClassUcet
    ''' <summary>
    ''' Zpusob zobrazeni
    ''' </summary>
    Private iMode As ViewMode = ViewMode.All

    ''' <summary>
    ''' Ucet is rebuilt only by Init(String) overloads; setting segment fields directly leaves it
    ''' stale.
    ''' </summary>
    Public Class ClassUcet
        ''' <summary>
        ''' Parametr vhodny pro akce samostatne
        ''' </summary>
        Public Action As Integer = 0
        ''' <summary>
        ''' Parametr vhodny pro uzivatele Syntetika
        ''' </summary>
        Public User_Syntetic As Integer = 0
        ''' <summary>
        ''' Parametr vhodny pro uzivatele Anylytika
        ''' </summary>
        Public User_Anylytic As Integer = 0
        ''' <summary>
        ''' Parametr vhodny pro akce Syntetika, Anylytika a Systemu Tvorba
        ''' </summary>
        Public SynteticAnylytic As Integer = 0
        ''' <summary>
        ''' Samostatny format pro cislo uctu
        ''' </summary>
        Public Ucet As String = "000-000-000000-000"
    End Class

    ''' <summary>
    ''' Mody, ve kterych lze control pouzit.
    ''' </summary>
    Public Enum ViewMode As Integer
        ''' <summary>
        ''' Each mode picks which segments the label shows; All shows all four.
        ''' </summary>
        All = 1
        Syntetic_Anylytic = 2
        Syntetic_Anylytic_User = 3
        Syntetic_Anylytic_Action = 4
    End Enum
    ''' <summary>
    ''' Vlastnost pro nastavení jestly je komponenta pro uživatele pouze jako zobrazení nebo je vhodná i pro editaci.
    ''' </summary>
    ''' <value>Boolean</value>
    ''' <returns>Boolean</returns>
    Public Property isReadOnly() As Boolean
        Get
            If BtnVybrat.Enabled = False Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Only selection is blocked; BtnDetail stays enabled.
            If value Then
                'je to readonly
                BtnVybrat.Enabled = False
            Else
                BtnVybrat.Enabled = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nastaveni/Vraceni aktualniho modu, ve kterym je control prave pouzivan
    ''' </summary>
    ''' <value>ViewMode</value>
    ''' <returns>ViewMode</returns>
    Public Property Mode() As ViewMode
        Get
            Return iMode
        End Get
        Set(ByVal value As ViewMode)
            iMode = value
            ' Changing the mode redraws the label at once.
            Init()
        End Set
    End Property
    ''' <summary>
    ''' Urceno pro ziskani nastaveneho formatu Predkontace po pouziti predkontace
    ''' </summary>
    Public ReadOnly Property Ucet() As ClassUcet
        Get
            Return iUcet
        End Get
    End Property
    ''' <summary>
    ''' Inicializace predkontace - Format cisla: Int-Int-Int-Int (String)
    ''' </summary>
    Public Sub Init(ByVal Ucet As String, ByVal Mode As ViewMode)
        Try
            iMode = Mode
            Dim sTmp() As String = Split(Ucet, "-")
            ' Fewer than four segments discards the code and starts from a new ClassUcet with zero
            ' segments and its default Ucet text. Anything after the fourth segment is ignored.
            ' The label is still refreshed below.
            If sTmp.Length < 4 Then '-1 mooc ok: posledni je prazdny...
                ' This replaces the object returned by Ucet, so references callers took earlier no
                ' longer follow this control.
                iUcet = New ClassUcet
                Exit Try
            End If
            ' Segments are converted implicitly, so non-numeric text throws. Fields set before the
            ' failure keep their new values and Ucet is not rebuilt.
            iUcet.Action = sTmp(0)
            iUcet.User_Syntetic = sTmp(1)
            ' The third input segment is the six-wide one, so "1-2-3-4" sets Action 1,
            ' User_Syntetic 2, SynteticAnylytic 3, User_Anylytic 4.
            iUcet.SynteticAnylytic = sTmp(2)
            iUcet.User_Anylytic = sTmp(3)
            iUcet.Ucet = CoreOld.NUMERIC_FormatInt(iUcet.Action, 3) & "-"
            iUcet.Ucet &= CoreOld.NUMERIC_FormatInt(iUcet.User_Syntetic, 3) & "-"
            iUcet.Ucet &= CoreOld.NUMERIC_FormatInt(iUcet.SynteticAnylytic, 6) & "-"
            iUcet.Ucet &= CoreOld.NUMERIC_FormatInt(iUcet.User_Anylytic, 3)
        Catch
            RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
        End Try
        ' Runs even after a failed parse, so the label shows whatever state iUcet was left in.
        Init()
    End Sub
    ''' <summary>
    ''' Inicializace predkontace - Format cisla: Int-Int-Int-Int (String)
    ''' </summary>
    Public Sub Init(ByVal Ucet As String)
        Try
            ' Mode returns iMode, so this overload keeps the current view mode and only replaces
            ' the code.
            iMode = Mode
            Dim sTmp() As String = Split(Ucet, "-")
            If sTmp.Length < 4 Then '-1 mooc ok: posledni je prazdny...
                iUcet = New ClassUcet
                Exit Try
            End If
            ' Val turns text with no leading number into 0 instead of throwing.
            iUcet.Action = Val(sTmp(0) & "")
            iUcet.User_Syntetic = Val(sTmp(1) & "")
            iUcet.SynteticAnylytic = Val(sTmp(2) & "")
            iUcet.User_Anylytic = Val(sTmp(3) & "")
            iUcet.Ucet = CoreOld.NUMERIC_FormatInt(iUcet.Action, 3) & "-"
            iUcet.Ucet &= CoreOld.NUMERIC_FormatInt(iUcet.User_Syntetic, 3) & "-"
            iUcet.Ucet &= CoreOld.NUMERIC_FormatInt(iUcet.SynteticAnylytic, 6) & "-"
            iUcet.Ucet &= CoreOld.NUMERIC_FormatInt(iUcet.User_Anylytic, 3)
        Catch
            RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
        End Try

        Init()
    End Sub

    Private Sub Init()
        Try

            Select Case iMode
                Case ViewMode.All
                    Me.LblStatus.Text = CoreOld.NUMERIC_FormatInt(iUcet.Action, 3) & "-"
                    Me.LblStatus.Text &= CoreOld.NUMERIC_FormatInt(iUcet.User_Syntetic, 3) & "-"
                    Me.LblStatus.Text &= CoreOld.NUMERIC_FormatInt(iUcet.SynteticAnylytic, 6) & "-"
                    Me.LblStatus.Text &= CoreOld.NUMERIC_FormatInt(iUcet.User_Anylytic, 3)
                Case ViewMode.Syntetic_Anylytic
                    Me.LblStatus.Text = CoreOld.NUMERIC_FormatInt(iUcet.SynteticAnylytic, 6) & ""
                Case ViewMode.Syntetic_Anylytic_User
                    Me.LblStatus.Text = CoreOld.NUMERIC_FormatInt(iUcet.User_Syntetic, 3) & "-"
                    Me.LblStatus.Text &= CoreOld.NUMERIC_FormatInt(iUcet.SynteticAnylytic, 6) & "-"
                    Me.LblStatus.Text &= CoreOld.NUMERIC_FormatInt(iUcet.User_Anylytic, 3)
                Case ViewMode.Syntetic_Anylytic_Action
                    Me.LblStatus.Text = CoreOld.NUMERIC_FormatInt(iUcet.Action, 3) & "-"
                    Me.LblStatus.Text &= CoreOld.NUMERIC_FormatInt(iUcet.SynteticAnylytic, 6)
            End Select
        Catch
            RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
        End Try
    End Sub

    Private Sub BtnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDetail.Click
        Dim frm As New ShowPredkontace(iUcet)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The detail dialog only refreshes the label; OnChange is not raised here.
            Init()
        End If
    End Sub

    Private Sub BtnVybrat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVybrat.Click
        Dim frm As New GetPredkontace(iUcet)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' OnChange fires only when the formatted code differs, so choosing the same template
            ' raises nothing.
            If frm.UcetToString <> Me.Ucet.Ucet Then
                Init(frm.UcetToString)
                RaiseEvent OnChange()
            End If
        End If
    End Sub
End Class
