''' <summary>
''' A user control that shows one CROSS_Oem row, chosen by ID, as its OEM number, manufacturer name
''' and product name. When no row is selected or the row is missing, it shows a localized
''' placeholder instead. Setting IDOem reloads these fields and enables or disables the open and
''' clear buttons. The search panel runs on a button click or the Enter key and matches rows whose
''' OEM number starts with the typed text. A single match is taken directly, several defer to
''' df.CROSS_UpresnitCislo, and any result other than -1 becomes the new IDOem.
''' </summary>
Public Class AXOem
    ''' <summary>
    ''' -1 means nothing is selected, which shows the placeholders and disables the open and clear
    ''' buttons.
    ''' </summary>
    Private iIDOem As Integer = -1
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Property IDOem() As Integer
        Get
            SetTlacitka()
            Return iIDOem
        End Get
        Set(ByVal value As Integer)
            iIDOem = value
            NacistInformace()
            SetTlacitka()
        End Set
    End Property

    Public Sub NacistInformace()
        Try
            If iIDOem = -1 Then
                Me.LblCislo.Text = Translator.LocalizedStringByKey("<LS:2203#>")
                Me.TxtNazev.Text = Translator.LocalizedStringByKey("<LS:2203#>")
                Me.LblVyrobce.Text = Translator.LocalizedStringByKey("<LS:2203#>")
            Else
                Dim jRs As New ADODB.Recordset
                ' The ID is concatenated as an Integer, so only digits reach the SQL text.
                jRs.Open("SELECT * from CROSS_Oem where ID=" & iIDOem, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Try
                If Not jRs.EOF Then
                    ' Appending "" turns a database Null into an empty string, and Val then maps
                    ' an empty or non-numeric ID to 0.
                    Me.LblCislo.Text = Trim(jRs.Fields("OEM_Cislo").Value & "")

                    Me.LblVyrobce.Text = NETCore.Prevodniky.Cross.NazevVyrobce(CInt(Val(jRs.Fields("ID_Vyrobce").Value & "")))
                    Me.TxtNazev.Text = NETCore.Produkty.Nazev.Nazev(CInt(Val(jRs.Fields("ID_Nazev").Value & "")))

                Else
                    Me.LblCislo.Text = Translator.LocalizedStringByKey("<LS:2203#>")
                    Me.TxtNazev.Text = Translator.LocalizedStringByKey("<LS:2203#>")
                    Me.LblVyrobce.Text = Translator.LocalizedStringByKey("<LS:2203#>")
                End If
                Finally
                ' Finally closes the recordset even if reading a field throws, and the outer empty
                ' Catch then leaves the labels as far as they got.
                jRs.Close()
                End Try
                jRs = Nothing
            End If

        Catch

        End Try
    End Sub

    Public Property Hledani() As Boolean
        Get
            Return Me.pn_Hledani.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.pn_Hledani.Visible = value
        End Set
    End Property

    Private Function Hledat() As Integer
        Try
            Dim jRs As New ADODB.Recordset
            ' Quotes are doubled so the typed text stays inside the literal, and the trailing %
            ' makes it a prefix match, so "12" finds "123".
            jRs.Open("SELECT * from CROSS_Oem " & _
                     "WHERE      OEM_Cislo  like '" & Replace(Me.TxtKodZbozi.Text, "'", "''") & "%' " & _
                     "             ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            Try
            If Not jRs.EOF Then
                ' A keyset cursor reports the real row count here, which decides between taking
                ' the match and deferring.
                If jRs.RecordCount = 1 Then
                    Hledat = jRs.Fields("ID").Value
                Else
                    Hledat = df.CROSS_UpresnitCislo(Me.TxtKodZbozi.Text)
                End If
            Else
                Hledat = -1
                MsgBox(Translator.LocalizedStringByKey("<LS:2210#>"), MsgBoxStyle.Information)
            End If
            Finally
            jRs.Close()
            End Try
            jRs = Nothing

        Catch ex As Exception
            ' Any failure returns -1, so callers keep the current selection.
            Hledat = -1
            Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Function

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Dim iIDContact As Integer = Hledat()
        If iIDContact <> -1 Then Me.IDOem = iIDContact
    End Sub
    Private Sub TxtKodZbozi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtKodZbozi.KeyPress
        ' Asc(e.KeyChar) is compared with Keys.Enter, so only the Enter key starts a search.
        If Asc(e.KeyChar) = Keys.Enter Then
            Dim iIDCustomer As Integer = Hledat()
            If iIDCustomer <> -1 Then Me.IDOem = iIDCustomer
        End If
    End Sub

    Public Sub SetTlacitka()
        Try
            If iIDOem = -1 Then
                BtnOpen.Enabled = False
                BtnZrusit.Enabled = False
            Else
                BtnOpen.Enabled = True
                BtnZrusit.Enabled = True
            End If
        Catch
        End Try

    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NETCore.Prevodniky.Cross.GetNew.Add()
    End Sub

    Private Sub BtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpen.Click
        NETCore.Prevodniky.Cross.GetNew.Open(iIDOem)
    End Sub

    Private Sub BtnZrusit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZrusit.Click
        ' Clearing goes through the property so the labels reset and the buttons disable together.
        Me.IDOem = -1
    End Sub
End Class
