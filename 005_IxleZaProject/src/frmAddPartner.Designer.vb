<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddPartner
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtAdress1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.cboCountry = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.txtAdress2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtAdress4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtAdress3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtAdministrativeContactEmail = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.txtAdministrativeContactPhone = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.txtAdministrativeContact = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel21 = New Infragistics.Win.Misc.UltraLabel
        Me.txtTechnicalContactEmail = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel
        Me.txtTechnicalContactPhone = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel
        Me.txtTechnicalContact = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel20 = New Infragistics.Win.Misc.UltraLabel
        Me.txtBussinesContactEmail = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel
        Me.txtBussinesContactPhone = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel
        Me.txtBussinesContact = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel22 = New Infragistics.Win.Misc.UltraLabel
        Me.txtLogin = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel23 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CtlProjectResources1 = New IxleZa.Project.ctlProjectUsers
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblChangedDate = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblCreatedDate = New Infragistics.Win.Misc.UltraLabel
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.txtAdress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCountry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdress4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdress3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.txtAdministrativeContactEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdministrativeContactPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdministrativeContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTechnicalContactEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTechnicalContactPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTechnicalContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBussinesContactEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBussinesContactPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBussinesContact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.txtAdress1)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel13)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl1.Controls.Add(Me.cboCountry)
        Me.UltraTabPageControl1.Controls.Add(Me.txtAdress2)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl1.Controls.Add(Me.txtAdress4)
        Me.UltraTabPageControl1.Controls.Add(Me.txtAdress3)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(533, 271)
        '
        'txtAdress1
        '
        Me.txtAdress1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdress1.Location = New System.Drawing.Point(137, 13)
        Me.txtAdress1.Name = "txtAdress1"
        Me.txtAdress1.Size = New System.Drawing.Size(383, 21)
        Me.txtAdress1.TabIndex = 171
        '
        'UltraLabel13
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Right"
        Appearance1.TextVAlignAsString = "Middle"
        Me.UltraLabel13.Appearance = Appearance1
        Me.UltraLabel13.Location = New System.Drawing.Point(4, 105)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel13.TabIndex = 180
        Me.UltraLabel13.Text = "Stát"
        '
        'UltraLabel3
        '
        Appearance29.BackColor = System.Drawing.Color.Transparent
        Appearance29.TextHAlignAsString = "Right"
        Appearance29.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance29
        Me.UltraLabel3.Location = New System.Drawing.Point(3, 13)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel3.TabIndex = 172
        Me.UltraLabel3.Text = "Adresa 1"
        '
        'cboCountry
        '
        Me.cboCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCountry.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboCountry.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.WindowsVista
        Me.cboCountry.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboCountry.Location = New System.Drawing.Point(137, 105)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(383, 21)
        Me.cboCountry.TabIndex = 179
        '
        'txtAdress2
        '
        Me.txtAdress2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdress2.Location = New System.Drawing.Point(137, 36)
        Me.txtAdress2.Name = "txtAdress2"
        Me.txtAdress2.Size = New System.Drawing.Size(383, 21)
        Me.txtAdress2.TabIndex = 173
        '
        'UltraLabel11
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel11.Appearance = Appearance3
        Me.UltraLabel11.Location = New System.Drawing.Point(3, 82)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel11.TabIndex = 178
        Me.UltraLabel11.Text = "Adresa 4"
        '
        'UltraLabel4
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance4
        Me.UltraLabel4.Location = New System.Drawing.Point(3, 36)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel4.TabIndex = 174
        Me.UltraLabel4.Text = "Adresa 2"
        '
        'txtAdress4
        '
        Me.txtAdress4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdress4.Location = New System.Drawing.Point(137, 82)
        Me.txtAdress4.Name = "txtAdress4"
        Me.txtAdress4.Size = New System.Drawing.Size(383, 21)
        Me.txtAdress4.TabIndex = 177
        '
        'txtAdress3
        '
        Me.txtAdress3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdress3.Location = New System.Drawing.Point(137, 59)
        Me.txtAdress3.Name = "txtAdress3"
        Me.txtAdress3.Size = New System.Drawing.Size(383, 21)
        Me.txtAdress3.TabIndex = 175
        '
        'UltraLabel7
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance2
        Me.UltraLabel7.Location = New System.Drawing.Point(3, 59)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel7.TabIndex = 176
        Me.UltraLabel7.Text = "Adresa 3"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.txtAdministrativeContactEmail)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl2.Controls.Add(Me.txtAdministrativeContactPhone)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel12)
        Me.UltraTabPageControl2.Controls.Add(Me.txtAdministrativeContact)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel21)
        Me.UltraTabPageControl2.Controls.Add(Me.txtTechnicalContactEmail)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel18)
        Me.UltraTabPageControl2.Controls.Add(Me.txtTechnicalContactPhone)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel19)
        Me.UltraTabPageControl2.Controls.Add(Me.txtTechnicalContact)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel20)
        Me.UltraTabPageControl2.Controls.Add(Me.txtBussinesContactEmail)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel17)
        Me.UltraTabPageControl2.Controls.Add(Me.txtBussinesContactPhone)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel16)
        Me.UltraTabPageControl2.Controls.Add(Me.txtBussinesContact)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel15)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(533, 271)
        '
        'txtAdministrativeContactEmail
        '
        Me.txtAdministrativeContactEmail.Location = New System.Drawing.Point(354, 155)
        Me.txtAdministrativeContactEmail.Name = "txtAdministrativeContactEmail"
        Me.txtAdministrativeContactEmail.Size = New System.Drawing.Size(126, 21)
        Me.txtAdministrativeContactEmail.TabIndex = 189
        '
        'UltraLabel6
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.TextHAlignAsString = "Right"
        Appearance13.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance13
        Me.UltraLabel6.Location = New System.Drawing.Point(295, 155)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(53, 21)
        Me.UltraLabel6.TabIndex = 190
        Me.UltraLabel6.Text = "Email"
        '
        'txtAdministrativeContactPhone
        '
        Me.txtAdministrativeContactPhone.Location = New System.Drawing.Point(147, 155)
        Me.txtAdministrativeContactPhone.Name = "txtAdministrativeContactPhone"
        Me.txtAdministrativeContactPhone.Size = New System.Drawing.Size(126, 21)
        Me.txtAdministrativeContactPhone.TabIndex = 187
        '
        'UltraLabel12
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Appearance14.TextHAlignAsString = "Right"
        Appearance14.TextVAlignAsString = "Middle"
        Me.UltraLabel12.Appearance = Appearance14
        Me.UltraLabel12.Location = New System.Drawing.Point(13, 155)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel12.TabIndex = 188
        Me.UltraLabel12.Text = "Telefon"
        '
        'txtAdministrativeContact
        '
        Me.txtAdministrativeContact.Location = New System.Drawing.Point(147, 132)
        Me.txtAdministrativeContact.Name = "txtAdministrativeContact"
        Me.txtAdministrativeContact.Size = New System.Drawing.Size(333, 21)
        Me.txtAdministrativeContact.TabIndex = 185
        '
        'UltraLabel21
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.TextHAlignAsString = "Right"
        Appearance10.TextVAlignAsString = "Middle"
        Me.UltraLabel21.Appearance = Appearance10
        Me.UltraLabel21.Location = New System.Drawing.Point(13, 132)
        Me.UltraLabel21.Name = "UltraLabel21"
        Me.UltraLabel21.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel21.TabIndex = 186
        Me.UltraLabel21.Text = "Administrativní kontakt"
        '
        'txtTechnicalContactEmail
        '
        Me.txtTechnicalContactEmail.Location = New System.Drawing.Point(354, 95)
        Me.txtTechnicalContactEmail.Name = "txtTechnicalContactEmail"
        Me.txtTechnicalContactEmail.Size = New System.Drawing.Size(126, 21)
        Me.txtTechnicalContactEmail.TabIndex = 183
        '
        'UltraLabel18
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.TextHAlignAsString = "Right"
        Appearance11.TextVAlignAsString = "Middle"
        Me.UltraLabel18.Appearance = Appearance11
        Me.UltraLabel18.Location = New System.Drawing.Point(295, 95)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(53, 21)
        Me.UltraLabel18.TabIndex = 184
        Me.UltraLabel18.Text = "Email"
        '
        'txtTechnicalContactPhone
        '
        Me.txtTechnicalContactPhone.Location = New System.Drawing.Point(147, 95)
        Me.txtTechnicalContactPhone.Name = "txtTechnicalContactPhone"
        Me.txtTechnicalContactPhone.Size = New System.Drawing.Size(126, 21)
        Me.txtTechnicalContactPhone.TabIndex = 181
        '
        'UltraLabel19
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Appearance12.TextHAlignAsString = "Right"
        Appearance12.TextVAlignAsString = "Middle"
        Me.UltraLabel19.Appearance = Appearance12
        Me.UltraLabel19.Location = New System.Drawing.Point(13, 95)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel19.TabIndex = 182
        Me.UltraLabel19.Text = "Telefon"
        '
        'txtTechnicalContact
        '
        Me.txtTechnicalContact.Location = New System.Drawing.Point(147, 72)
        Me.txtTechnicalContact.Name = "txtTechnicalContact"
        Me.txtTechnicalContact.Size = New System.Drawing.Size(333, 21)
        Me.txtTechnicalContact.TabIndex = 179
        '
        'UltraLabel20
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.TextHAlignAsString = "Right"
        Appearance5.TextVAlignAsString = "Middle"
        Me.UltraLabel20.Appearance = Appearance5
        Me.UltraLabel20.Location = New System.Drawing.Point(13, 72)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel20.TabIndex = 180
        Me.UltraLabel20.Text = "Technický kontakt"
        '
        'txtBussinesContactEmail
        '
        Me.txtBussinesContactEmail.Location = New System.Drawing.Point(354, 35)
        Me.txtBussinesContactEmail.Name = "txtBussinesContactEmail"
        Me.txtBussinesContactEmail.Size = New System.Drawing.Size(126, 21)
        Me.txtBussinesContactEmail.TabIndex = 177
        '
        'UltraLabel17
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel17.Appearance = Appearance6
        Me.UltraLabel17.Location = New System.Drawing.Point(295, 35)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(53, 21)
        Me.UltraLabel17.TabIndex = 178
        Me.UltraLabel17.Text = "Email"
        '
        'txtBussinesContactPhone
        '
        Me.txtBussinesContactPhone.Location = New System.Drawing.Point(147, 35)
        Me.txtBussinesContactPhone.Name = "txtBussinesContactPhone"
        Me.txtBussinesContactPhone.Size = New System.Drawing.Size(126, 21)
        Me.txtBussinesContactPhone.TabIndex = 175
        '
        'UltraLabel16
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Right"
        Appearance7.TextVAlignAsString = "Middle"
        Me.UltraLabel16.Appearance = Appearance7
        Me.UltraLabel16.Location = New System.Drawing.Point(13, 35)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel16.TabIndex = 176
        Me.UltraLabel16.Text = "Telefon"
        '
        'txtBussinesContact
        '
        Me.txtBussinesContact.Location = New System.Drawing.Point(147, 12)
        Me.txtBussinesContact.Name = "txtBussinesContact"
        Me.txtBussinesContact.Size = New System.Drawing.Size(333, 21)
        Me.txtBussinesContact.TabIndex = 173
        '
        'UltraLabel15
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.TextHAlignAsString = "Right"
        Appearance15.TextVAlignAsString = "Middle"
        Me.UltraLabel15.Appearance = Appearance15
        Me.UltraLabel15.Location = New System.Drawing.Point(13, 12)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel15.TabIndex = 174
        Me.UltraLabel15.Text = "Obchodní kontakt"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.txtPassword)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel22)
        Me.UltraTabPageControl3.Controls.Add(Me.txtLogin)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel23)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(533, 271)
        '
        'txtPassword
        '
        Me.txtPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassword.Location = New System.Drawing.Point(140, 43)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(126, 21)
        Me.txtPassword.TabIndex = 181
        '
        'UltraLabel22
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.TextHAlignAsString = "Right"
        Appearance8.TextVAlignAsString = "Middle"
        Me.UltraLabel22.Appearance = Appearance8
        Me.UltraLabel22.Location = New System.Drawing.Point(6, 43)
        Me.UltraLabel22.Name = "UltraLabel22"
        Me.UltraLabel22.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel22.TabIndex = 182
        Me.UltraLabel22.Text = "Password"
        '
        'txtLogin
        '
        Me.txtLogin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLogin.Location = New System.Drawing.Point(140, 19)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(126, 21)
        Me.txtLogin.TabIndex = 179
        '
        'UltraLabel23
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.TextHAlignAsString = "Right"
        Appearance9.TextVAlignAsString = "Middle"
        Me.UltraLabel23.Appearance = Appearance9
        Me.UltraLabel23.Location = New System.Drawing.Point(6, 19)
        Me.UltraLabel23.Name = "UltraLabel23"
        Me.UltraLabel23.Size = New System.Drawing.Size(128, 21)
        Me.UltraLabel23.TabIndex = 180
        Me.UltraLabel23.Text = "Login"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(533, 271)
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.CtlProjectResources1)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(533, 271)
        '
        'CtlProjectResources1
        '
        Me.CtlProjectResources1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlProjectResources1.Location = New System.Drawing.Point(0, 0)
        Me.CtlProjectResources1.Name = "CtlProjectResources1"
        Me.CtlProjectResources1.Size = New System.Drawing.Size(533, 271)
        Me.CtlProjectResources1.TabIndex = 0
        '
        'UltraLabel14
        '
        Appearance29 = New Infragistics.Win.Appearance
        Appearance29.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance29.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel14.Appearance = Appearance29
        Me.UltraLabel14.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel14.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(561, 1)
        Me.UltraLabel14.TabIndex = 9
        Me.UltraLabel14.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.UltraLabel14.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel14.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.UltraLabel14)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 350)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(561, 49)
        Me.Panel1.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblChangedDate)
        Me.Panel3.Controls.Add(Me.UltraLabel2)
        Me.Panel3.Controls.Add(Me.lblCreatedDate)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel3.Size = New System.Drawing.Size(345, 48)
        Me.Panel3.TabIndex = 78
        '
        'lblChangedDate
        '
        Appearance2 = New Infragistics.Win.Appearance
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblChangedDate.Appearance = Appearance2
        Me.lblChangedDate.AutoSize = True
        Me.lblChangedDate.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblChangedDate.Location = New System.Drawing.Point(32, 10)
        Me.lblChangedDate.Name = "lblChangedDate"
        Me.lblChangedDate.Size = New System.Drawing.Size(15, 28)
        Me.lblChangedDate.TabIndex = 71
        Me.lblChangedDate.Text = "---"
        '
        'UltraLabel2
        '
        Appearance2 = New Infragistics.Win.Appearance
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.ForeColor = System.Drawing.Color.DarkGray
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.AutoSize = True
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel2.Location = New System.Drawing.Point(25, 10)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(7, 28)
        Me.UltraLabel2.TabIndex = 76
        Me.UltraLabel2.Text = "|"
        '
        'lblCreatedDate
        '
        Appearance4 = New Infragistics.Win.Appearance
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Left"
        Appearance4.TextVAlignAsString = "Middle"
        Me.lblCreatedDate.Appearance = Appearance4
        Me.lblCreatedDate.AutoSize = True
        Me.lblCreatedDate.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblCreatedDate.Location = New System.Drawing.Point(10, 10)
        Me.lblCreatedDate.Name = "lblCreatedDate"
        Me.lblCreatedDate.Size = New System.Drawing.Size(15, 28)
        Me.lblCreatedDate.TabIndex = 75
        Me.lblCreatedDate.Text = "---"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(477, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Storno"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(399, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(12, 10)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(537, 21)
        Me.txtNazev.TabIndex = 155
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Location = New System.Drawing.Point(12, 37)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(537, 297)
        Me.UltraTabControl1.TabIndex = 181
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Adresa"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Kontaktní osoby"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Klientská zóna"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Přílohy"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Uživatelé"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(533, 271)
        '
        'frmAddPartner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(561, 399)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.txtNazev)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddPartner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Partner"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.txtAdress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCountry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdress4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdress3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.txtAdministrativeContactEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdministrativeContactPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdministrativeContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTechnicalContactEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTechnicalContactPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTechnicalContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBussinesContactEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBussinesContactPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBussinesContact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLogin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAdress1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAdress2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAdress3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAdress4 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cboCountry As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtBussinesContact As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtBussinesContactEmail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtBussinesContactPhone As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAdministrativeContactEmail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAdministrativeContactPhone As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAdministrativeContact As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel21 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtTechnicalContactEmail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtTechnicalContactPhone As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtTechnicalContact As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel20 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtLogin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel23 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblChangedDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCreatedDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents CtlProjectResources1 As IxleZa.Project.ctlProjectUsers
End Class
