' Exposes the settings of a toolbar search bar as properties and turns user input into Find and
' SwitchDate events for the host. Visibility properties read or write SharedProps.Visible of
' UltraToolbarsManager1 tools looked up by key, and several setters switch a group of tools
' together. Value properties read or write the hosted editors, check boxes and combos directly.
' The year, month, quarter and top-count setters clear the shared Loaded flag while they pick an
' item, because the combo ValueChanged handlers raise Find only when Loaded is True. Enter pressed
' in the search and filter editors, the Find tool and user changes to the period editors all raise
' Find, with a FindEventRaiseBy value that tells the Find button apart from other controls.
Imports System.Windows.Forms
Imports Ixleza.Data
Imports InterfaceDefinition
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid

Partial Public Class AXFindBar

    Inherits System.Windows.Forms.UserControl

#Region "Public Properties"

#Region "Find Events"
#End Region

#Region "GridDesignerVisible Receive - Set"
    ''' <summary>
    ''' Shows or hides the tool keyed "Vzhled"; the getter reports that tool's current shared
    ''' visibility, so the key must exist in the Tools collection for either direction to work.
    ''' </summary>
    Public Property GridDesignerVisible() As Boolean
        Get
            Return Me.UltraToolbarsManager1.Tools("Vzhled").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.UltraToolbarsManager1.Tools("Vzhled").SharedProps.Visible = value
        End Set
    End Property
#End Region

#Region "FindButtonVisible Receive - Set"
    ''' <summary>
    ''' Visibility of the tool keyed "Find", whose click raises Find with RaiseByFindButton in
    ''' UltraToolbarsManager1_ToolClick.
    ''' </summary>
    Public Property FindButtonVisible() As Boolean
        Get
            Return Me.UltraToolbarsManager1.Tools("Find").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.UltraToolbarsManager1.Tools("Find").SharedProps.Visible = value
        End Set
    End Property
#End Region

#Region "FindButtonCaption Receive - Set"
    ''' <summary>
    ''' SharedProps is cast to ToolPropsBase to reach Caption; because the shared property set is
    ''' changed, the caption applies to the tool wherever it is placed.
    ''' </summary>
    Public Property FindButtonCaption() As String
        Get
            Return CType(Me.UltraToolbarsManager1.Tools("Find").SharedProps, Infragistics.Win.UltraWinToolbars.ToolPropsBase).Caption
        End Get
        Set(ByVal value As String)
            CType(Me.UltraToolbarsManager1.Tools("Find").SharedProps, Infragistics.Win.UltraWinToolbars.ToolPropsBase).Caption = value
        End Set
    End Property
#End Region

#Region "FindVisible Receive - Set"
    ''' <summary>
    ''' The getter looks only at MnHledat, while the setter drives MnHledat and TxtFind together, so
    ''' the getter reflects both only as long as nothing else changes them separately.
    ''' </summary>
    Public Property FindVisible() As Boolean
        Get
            Return Me.UltraToolbarsManager1.Tools("MnHledat").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.UltraToolbarsManager1.Tools("MnHledat").SharedProps.Visible = value
            ' The search text box is hidden with its menu so a hidden search entry cannot still
            ' take Enter and raise Find.
            Me.UltraToolbarsManager1.Tools("TxtFind").SharedProps.Visible = value
        End Set
    End Property
#End Region

#Region "SwitchDateButtonVisible Receive - Set"
    Public Property SwitchDateButtonVisible() As Boolean
        Get
            Return Me.UltraToolbarsManager1.Tools("DTType").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.UltraToolbarsManager1.Tools("DTType").SharedProps.Visible = value
        End Set
    End Property
#End Region

#Region "FilterDateCheckVisible Receive - Set"
    Public Property FilterDateCheckVisible() As Boolean
        Get
            Return Me.UltraToolbarsManager1.Tools("ChkDate").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.UltraToolbarsManager1.Tools("ChkDate").SharedProps.Visible = value
        End Set
    End Property
#End Region

#Region "FindedText Receive - Set"
    ''' <summary>
    ''' The tool keyed "TxtFind" is cast to TextBoxTool to reach its Text; a host handling Find
    ''' reads the search text through this property at that moment.
    ''' </summary>
    Public Property FindedText() As String
        Get
            Return CType(Me.UltraToolbarsManager1.Tools("TxtFind"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text
        End Get
        Set(ByVal value As String)
            CType(Me.UltraToolbarsManager1.Tools("TxtFind"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = value
        End Set
    End Property
#End Region

#Region "FilterDateVisible Receive - Set"
    ''' <summary>
    ''' The getter reports only DT_Od, which stands for the whole date-filter group set below.
    ''' </summary>
    Public Property FilterDateVisible() As Boolean
        Get
            Return Me.UltraToolbarsManager1.Tools("DT_Od").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)

            ' Hiding and showing are not symmetric: False hides five tools, including ChkDate and
            ' mnDateSelect, while True shows only four.
            Select Case value
                Case False
                    Me.UltraToolbarsManager1.Tools("DT_Od").SharedProps.Visible = False
                    Me.UltraToolbarsManager1.Tools("DT_Do").SharedProps.Visible = False
                    Me.UltraToolbarsManager1.Tools("ChkDate").SharedProps.Visible = False
                    Me.UltraToolbarsManager1.Tools("LblDatum").SharedProps.Visible = False
                    Me.UltraToolbarsManager1.Tools("mnDateSelect").SharedProps.Visible = False

                ' ChkDate is not shown again here, so a caller that wants the check box back must
                ' set FilterDateCheckVisible after this property; in the other order this
                ' property's False branch would hide it again.
                Case True
                    Me.UltraToolbarsManager1.Tools("DT_Od").SharedProps.Visible = True
                    Me.UltraToolbarsManager1.Tools("DT_Do").SharedProps.Visible = True
                    Me.UltraToolbarsManager1.Tools("LblDatum").SharedProps.Visible = True
                    Me.UltraToolbarsManager1.Tools("mnDateSelect").SharedProps.Visible = True
            End Select
        End Set
    End Property
#End Region

#Region "FilterValueVisible Receive - Set"
    ''' <summary>
    ''' The getter reads the VAL_Od toolbar tool. The setter changes the toolbar tools together.
    ''' </summary>
    Public Property FilterValueVisible() As Boolean
        Get
            ' Only VAL_Od is read, although the setter switches four tools, so the four stay in
            ' step only while this setter is their sole writer.
            Return Me.UltraToolbarsManager1.Tools("VAL_Od").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)
            Select Case value
                Case False
                    Me.UltraToolbarsManager1.Tools("VAL_Od").SharedProps.Visible = False
                    Me.UltraToolbarsManager1.Tools("VAL_Do").SharedProps.Visible = False
                    Me.UltraToolbarsManager1.Tools("ChkValue").SharedProps.Visible = False
                    Me.UltraToolbarsManager1.Tools("LblCastka").SharedProps.Visible = False

                Case True
                    Me.UltraToolbarsManager1.Tools("VAL_Od").SharedProps.Visible = True
                    Me.UltraToolbarsManager1.Tools("VAL_Do").SharedProps.Visible = True
                    Me.UltraToolbarsManager1.Tools("ChkValue").SharedProps.Visible = True
                    Me.UltraToolbarsManager1.Tools("LblCastka").SharedProps.Visible = True

            End Select
        End Set
    End Property
#End Region

#Region "FilterDate Receive - Set"
    ''' <summary>
    ''' Promìnná, jestli se má hledat podle datumu
    ''' </summary>
    Public Property FilterDate() As Boolean
        Get
            ' Setting this changes ChkDatum.Checked, which raises ChkDatum_CheckedChanged and so
            ' SetTlacitka enables or disables both date editors to match.
            Return ChkDatum.Checked
        End Get
        Set(ByVal value As Boolean)
            ChkDatum.Checked = value
        End Set
    End Property
#End Region

#Region "FilterValue Receive - Set"
    ''' <summary>
    ''' Promìnná, jestli se má hledat podle èástky
    ''' </summary>
    Public Property FilterValue() As Boolean
        Get
            Return ChkCastka.Checked
        End Get
        Set(ByVal value As Boolean)
            ChkCastka.Checked = value
        End Set
    End Property
#End Region

#Region "FilterDateFrom Receive - Set"
    ''' <summary>
    ''' Promìnná vybraný datum od
    ''' </summary>
    Public Property FilterDateFrom() As Date
        Get
            ' FilterDateFrom and FilterDateTo are read and written independently; nothing here
            ' keeps the from date before the to date.
            Return dt_FromDokl.Value
        End Get
        Set(ByVal value As Date)
            dt_FromDokl.Value = value
        End Set
    End Property
#End Region

#Region "FilterDateTo Receive - Set"
    ''' <summary>
    ''' Promìnná vybraný datum do
    ''' </summary>
    Public Property FilterDateTo() As Date
        Get
            Return dt_ToDokl.Value
        End Get
        Set(ByVal value As Date)
            dt_ToDokl.Value = value
        End Set
    End Property
#End Region

#Region "FilterDateField Receive"
    ''' <summary>
    ''' Promìnná, jaké datumove pole se má vyhledavat(uctovani,prijem_fa,splatnost_fa,zaplaceno_fa)
    ''' </summary>
    Public ReadOnly Property FilterDateField() As String
        Get
            ' Returns the DataValue of the checked option in OptDatum, the same value as
            ' FColumn_Date; an option must be checked before this is read.
            Return OptDatum.CheckedItem.DataValue
        End Get
    End Property
#End Region

#Region "FilterValueFrom Receive - Set"
    ''' <summary>
    ''' Promìnná, èástka od
    ''' </summary>
    Public Property FilterValueFrom() As Double
        Get
            ' The editor value is converted to Double on return; like the date range, the from and
            ' to amounts are not compared here.
            Return nm_CastkaOd.Value
        End Get
        Set(ByVal value As Double)
            nm_CastkaOd.Value = value
        End Set
    End Property
#End Region

#Region "FilterValueTo Receive - Set"
    ''' <summary>
    ''' Promìnná, èástka do
    ''' </summary>
    Public Property FilterValueTo() As Double
        Get
            Return nm_CastkaDo.Value
        End Get
        Set(ByVal value As Double)
            nm_CastkaDo.Value = value
        End Set
    End Property
#End Region

#Region "UCTRok Receive - Set"
    ''' <summary>
    ''' Holds year numbers: the setter's fallback compares item values with Year(Now).
    ''' </summary>
    Public Property UCTRok() As Integer
        Get
           ' The selected item's DataValue is converted to Integer; an item must be selected
           ' before the getter is used.
           Return Me.CboUCTRok.SelectedItem.DataValue
        End Get
        Set(ByVal value As Integer)
            ' Loaded is cleared so that changing SelectedIndex does not let CboUCTRok_ValueChanged
            ' raise Find for a change made in code.
            Loaded = False
            'Nastaveni filtru
            For x As Integer = 0 To Me.CboUCTRok.Items.Count - 1
                If Me.CboUCTRok.Items(x).DataValue = value Then
                    'nalezen option v filtru
                    Me.CboUCTRok.SelectedIndex = x
                    Loaded = True
                    Return
                End If
            Next

            ' Second pass, used only when the requested year is not listed: select the item whose
            ' DataValue equals the current year, so a missing year falls back to this year's entry
            ' when the list has one.
            For y As Integer = 0 To Me.CboUCTRok.Items.Count - 1
                If Me.CboUCTRok.Items(y).DataValue = Year(Now) Then
                    'nalezen option v filtru
                    Me.CboUCTRok.SelectedIndex = y
                    Loaded = True
                    Return
                End If
            Next

            ' When neither year is listed, the selection stays as it was; Loaded ends True on
            ' every path, even if it was False before the call, unlike TOPValue which restores the
            ' earlier value.
            Loaded = True
        End Set
    End Property
#End Region

#Region "UCTRokVisible Receive - Set"
    ''' <summary>
    ''' The combo tool and the tool keyed "UCTRok" are shown or hidden as a pair.
    ''' </summary>
    Public Property UCTRokVisible() As Boolean
        Get
            Return Me.UltraToolbarsManager1.Tools("CboUCTRok").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)

            Select Case value
                Case False
                    Me.UltraToolbarsManager1.Tools("CboUCTRok").SharedProps.Visible = False
                    Me.UltraToolbarsManager1.Tools("UCTRok").SharedProps.Visible = False
                   
                Case True
                    Me.UltraToolbarsManager1.Tools("CboUCTRok").SharedProps.Visible = True
                    Me.UltraToolbarsManager1.Tools("UCTRok").SharedProps.Visible = True
                    
               
            End Select
        End Set
    End Property
#End Region

#Region "UCTRokCheckVisible Receive - Set"
    ''' <summary>
    ''' Zaškrtacíc stav filtru (zda se má hledat podle rokuèetní
    ''' </summary>
    Public Property UCTRokCheckVisible() As Boolean
        Get
            ' Affects only whether the ChkUCTRok tool is visible, not whether it is checked;
            ' UCTRokChecked covers that.
            Return Me.UltraToolbarsManager1.Tools("ChkUCTRok").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)
            Select Case value
                Case False
                    Me.UltraToolbarsManager1.Tools("ChkUCTRok").SharedProps.Visible = False
                Case True
                    Me.UltraToolbarsManager1.Tools("ChkUCTRok").SharedProps.Visible = True
            End Select
        End Set
    End Property
#End Region

#Region "UCTRokChecked Receive - Set"
    ''' <summary>
    ''' Zaškrtacíc stav filtru (zda se má hledat podle rokuèetní
    ''' </summary>
    Public Property UCTRokChecked() As Boolean
        Get
            ' Writing this raises ChkUCTRok_CheckedChanged, so SetTlacitka enables CboUCTRok when
            ' checked and disables it when not.
            Return Me.ChkUCTRok.Checked
        End Get
        Set(ByVal value As Boolean)
            Me.ChkUCTRok.Checked = value
        End Set
    End Property
#End Region

#Region "UCTMesic Receive - Set"
    ''' <summary>
    ''' Holds month numbers: the fallback compares item values with Month(Now), and the pattern
    ''' matches UCTRok.
    ''' </summary>
    Public Property UCTMesic() As Integer
        Get
            ' Needs a selected item, as the UCTRok getter does.
            Return Me.CboUCTMesic.SelectedItem.DataValue
        End Get
        Set(ByVal value As Integer)
            ' Loaded is cleared so CboUCTMesic_ValueChanged stays quiet while the index is set
            ' from code.
            Loaded = False
            For x As Integer = 0 To Me.CboUCTMesic.Items.Count - 1
                If Me.CboUCTMesic.Items(x).DataValue = value Then
                    'nalezen option v filtru
                    Me.CboUCTMesic.SelectedIndex = x
                    Loaded = True
                    Return
                End If
            Next

            ' Example: setting 13 when no item has DataValue 13 selects the item equal to
            ' Month(Now) if it is listed; otherwise the selection is left unchanged.
            For y As Integer = 0 To Me.CboUCTMesic.Items.Count - 1
                If Me.CboUCTMesic.Items(y).DataValue = Month(Now) Then
                    'nalezen option v filtru
                    Me.CboUCTMesic.SelectedIndex = y
                    Loaded = True
                    Return
                End If
            Next

            ' Loaded is left True on every exit path, whatever it was before.
            Loaded = True
        End Set
    End Property
#End Region

#Region "UCTMesicVisible Receive - Set"
    ''' <summary>
    ''' CboUCTMesic and the tool keyed "UCTMesic" always change visibility together here.
    ''' </summary>
    Public Property UCTMesicVisible() As Boolean
        Get
            Return Me.UltraToolbarsManager1.Tools("CboUCTMesic").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)

            Select Case value
                Case False
                    Me.UltraToolbarsManager1.Tools("CboUCTMesic").SharedProps.Visible = False
                    Me.UltraToolbarsManager1.Tools("UCTMesic").SharedProps.Visible = False

                Case True
                    Me.UltraToolbarsManager1.Tools("CboUCTMesic").SharedProps.Visible = True
                    Me.UltraToolbarsManager1.Tools("UCTMesic").SharedProps.Visible = True


            End Select
        End Set
    End Property
#End Region

#Region "UCTMesicCheckVisible Receive - Set"
    ''' <summary>
    ''' Zaškrtacíc stav filtru (zda se má hledat podle mìsíce úèetního
    ''' </summary>
    Public Property UCTMesicCheckVisible() As Boolean
        Get
            ' Visibility only; the checked state is UCTMesicChecked.
            Return Me.UltraToolbarsManager1.Tools("ChkUCTMesic").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.UltraToolbarsManager1.Tools("ChkUCTMesic").SharedProps.Visible = value
        End Set
    End Property
#End Region

#Region "UCTMesicChecked Receive - Set"

    ''' <summary>
    ''' Zaškrtacíc stav filtru (zda se má hledat podle mìsíce úèetního)
    ''' </summary>
    Public Property UCTMesicChecked() As Boolean
        Get
            ' Writing this runs SetTlacitka through ChkUCTMesic_CheckedChanged, enabling or
            ' disabling CboUCTMesic.
            Return Me.ChkUCTMesic.Checked
        End Get
        Set(ByVal value As Boolean)
            Me.ChkUCTMesic.Checked = value
        End Set
    End Property
#End Region

#Region "UCTCtvrtleti Receive - Set"
    ''' <summary>
    ''' Quarter selection by DataValue, read from Cbo_Ctvrtleti; the getter needs a selected item.
    ''' </summary>
    Public Property UCTCtvrtleti() As Integer
        Get
            Return Me.Cbo_Ctvrtleti.SelectedItem.DataValue
        End Get
        Set(ByVal value As Integer)
            ' Loaded is cleared so Cbo_Ctvrtleti_ValueChanged does not raise Find during this
            ' selection.
            Loaded = False
            For x As Integer = 0 To Cbo_Ctvrtleti.Items.Count - 1
                If Me.Cbo_Ctvrtleti.Items(x).DataValue = value Then
                    'nalezen option ve filtru
                    Me.Cbo_Ctvrtleti.SelectedIndex = x
                    Loaded = True
                    Return
                End If
            Next

            ' Unlike year and month, there is no fallback to the current period: if no item has
            ' the requested DataValue, for example 5, the first item, index 0, is selected.
            Me.Cbo_Ctvrtleti.SelectedIndex = 0
            Loaded = True

        End Set
    End Property
#End Region

#Region "UCTCtvrtletiVisible Receive - Set"
    ''' <summary>
    ''' The label-like tool keyed "Ctvrtleti" and the combo tool "CboCtvrtleti" are paired.
    ''' </summary>
    Public Property UCTCtvrtletiVisible() As Boolean
        Get
            Return Me.UltraToolbarsManager1.Tools("Ctvrtleti").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)
            Select Case value
                Case False
                    Me.UltraToolbarsManager1.Tools("Ctvrtleti").SharedProps.Visible = False
                    Me.UltraToolbarsManager1.Tools("CboCtvrtleti").SharedProps.Visible = False

                Case True
                    Me.UltraToolbarsManager1.Tools("Ctvrtleti").SharedProps.Visible = True
                    Me.UltraToolbarsManager1.Tools("CboCtvrtleti").SharedProps.Visible = True

            End Select
        End Set
    End Property
#End Region

#Region "UCTCtvrtletiCheckVisible Receive - Set"

    ''' <summary>
    ''' Zaškrtacíc stav filtru (zda se má hledat podle èetvrtletí úèetního
    ''' </summary>
    Public Property UCTCtvrtletiCheckVisible() As Boolean
        Get
            ' Visibility of the ChkCtvrtleti tool only.
            Return Me.UltraToolbarsManager1.Tools("ChkCtvrtleti").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)
            Select Case value
                Case False
                    Me.UltraToolbarsManager1.Tools("ChkCtvrtleti").SharedProps.Visible = False

                Case True
                    Me.UltraToolbarsManager1.Tools("ChkCtvrtleti").SharedProps.Visible = True

            End Select
        End Set
    End Property
#End Region

#Region "UCTCtvrtletiChecked Receive - Set"

    ''' <summary>
    ''' Zaškrtacíc stav filtru (zda se má hledat podle èetvrtletí úèetního)
    ''' </summary>
    Public Property UCTCtvrtletiChecked() As Boolean
        Get
            ' Writing this raises CheckedChanged on ChkCtvrtleti, handled by ChkCtvrtleti_Click,
            ' which enables or disables Cbo_Ctvrtleti.
            Return Me.ChkCtvrtleti.Checked
        End Get
        Set(ByVal value As Boolean)
            Me.ChkCtvrtleti.Checked = value
        End Set
    End Property
#End Region

#Region "UCTDatum Receive - Set"

    ''' <summary>
    ''' Unlike the combo setters, this one does not clear Loaded, so any ValueChanged that DtUcetni
    ''' raises for a new value goes through the same Loaded check and can start a search.
    ''' </summary>
    Public Property UCTDatum() As Date
        Get
            Return Me.DtUcetni.Value
        End Get
        Set(ByVal value As Date)
            Me.DtUcetni.Value = value
        End Set
    End Property
#End Region

#Region "UCTDatumVisible Receive - Set"
    ''' <summary>
    ''' Shows or hides the mnDatum and CboDatum tools as a pair; the getter reads mnDatum.
    ''' </summary>
    Public Property UCTDatumVisible() As Boolean
        Get
            Return Me.UltraToolbarsManager1.Tools("mnDatum").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)
            Select Case value
                Case False
                    Me.UltraToolbarsManager1.Tools("mnDatum").SharedProps.Visible = False
                    Me.UltraToolbarsManager1.Tools("CboDatum").SharedProps.Visible = False

                Case True
                    Me.UltraToolbarsManager1.Tools("mnDatum").SharedProps.Visible = True
                    Me.UltraToolbarsManager1.Tools("CboDatum").SharedProps.Visible = True

            End Select
        End Set
    End Property
#End Region

#Region "ViewTOPSelect Receive - Set"
    ''' <summary>
    ''' Controls only the visibility of the CboTop tool; the value inside is TOPValue.
    ''' </summary>
    Public Property ViewTOPSelect() As Boolean
        Get
            Return Me.UltraToolbarsManager1.Tools("CboTop").SharedProps.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.UltraToolbarsManager1.Tools("CboTop").SharedProps.Visible = value
        End Set
    End Property
#End Region

#Region "TOPValue Receive - Set"
    ''' <summary>
    ''' Returns the chosen top-count setting as a TopSelectEnum.
    ''' </summary>
    Public Property TOPValue() As TopSelectEnum
        Get
            Try
                ' Any failure reading the selection, such as no selected item, is caught, and
                ' Top_All is returned.
                Return Me.CboTopSelect.SelectedItem.DataValue
            Catch
                Return TopSelectEnum.Top_All
            End Try
        End Get
        Set(ByVal value As TopSelectEnum)
            Dim ROk As Integer
            ' The earlier Loaded value is kept so the setter restores it: if Loaded was False, for
            ' example during setup, it stays False afterwards; if it was True, it is cleared only
            ' while the index changes.
            Dim LWAS As Boolean = Loaded   'ulozeni naplneni filtru
            If LWAS = True Then Loaded = False
            'Nastaveni filtru
            For ROk = 0 To Me.CboTopSelect.Items.Count - 1
                If Me.CboTopSelect.Items(ROk).DataValue = value Then
                    'nalezen option v filtru
                    Me.CboTopSelect.SelectedIndex = ROk
                    If LWAS = True Then Loaded = True
                    ' Exit Property leaves the setter at once, after Loaded has been restored.
                    Exit Property
                End If
            Next
            ' When no item matches, the item at index 3 is selected, and the list is taken to hold
            ' at least four items.
            Me.CboTopSelect.SelectedIndex = 3
            If LWAS = True Then Loaded = True

        End Set
    End Property
#End Region


#End Region


#Region "Filter DATE/VALUE"
    ''' <summary>
    ''' Brings each filter editor's Enabled state in line with its check box: ChkDatum drives both
    ''' date editors, ChkCastka both amount editors, and each period check drives its own combo. It
    ''' is called from every CheckedChanged handler, so it reruns whenever any of the five boxes
    ''' changes.
    ''' </summary>
    Private Sub SetTlacitka()
      
        If Me.ChkDatum.Checked = True Then
            Me.dt_FromDokl.Enabled = True
            Me.dt_ToDokl.Enabled = True
        Else
            Me.dt_FromDokl.Enabled = False
            Me.dt_ToDokl.Enabled = False
        End If

        If Me.ChkCastka.Checked = True Then
            Me.nm_CastkaOd.Enabled = True
            Me.nm_CastkaDo.Enabled = True
        Else
            Me.nm_CastkaOd.Enabled = False
            Me.nm_CastkaDo.Enabled = False
        End If

        If Me.ChkUCTMesic.Checked = True Then
            Me.CboUCTMesic.Enabled = True
        Else
            Me.CboUCTMesic.Enabled = False
        End If

        If Me.ChkUCTRok.Checked = True Then
            Me.CboUCTRok.Enabled = True
        Else
            Me.CboUCTRok.Enabled = False
        End If

        If Me.ChkCtvrtleti.Checked = True Then
            Me.Cbo_Ctvrtleti.Enabled = True
        Else
            Me.Cbo_Ctvrtleti.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Runs when ChkDatum changes, whether the user clicks it or FilterDate is set.
    ''' </summary>
    Private Sub ChkDatum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDatum.CheckedChanged
      SetTlacitka()

    End Sub

    Private Sub ChkCastka_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCastka.CheckedChanged
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Despite its name, this handles CheckedChanged rather than a click, so it also runs when
    ''' UCTCtvrtletiChecked is set from code.
    ''' </summary>
    Private Sub ChkCtvrtleti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCtvrtleti.CheckedChanged
        SetTlacitka()

    End Sub

    ''' <summary>
    ''' Has no Handles clause and an empty body, so nothing here connects it to a control event.
    ''' </summary>
    Private Sub BtnRefresh2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TxtFind_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFind_t.KeyPress
        ' Exceptions from the host's Find handler are shown in a message box here, unlike in the
        ' amount and date KeyPress handlers below.
        Try
            ' Character code 13 is Enter or Return; pressing it in the search box starts a search
            ' marked as coming from a control other than the Find button.
            If Asc(e.KeyChar) = 13 Then
                RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
            End If

            If Asc(e.KeyChar) = 27 Then

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub nm_CastkaDo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nm_CastkaDo.KeyPress
        ' Enter in either amount editor starts a search at once; there is no Try, so exceptions
        ' from the host's Find handler propagate out of this handler.
        If Asc(e.KeyChar) = 13 Then
            RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
        End If
    End Sub

    Private Sub nm_CastkaOd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nm_CastkaOd.KeyPress
        If Asc(e.KeyChar) = 13 Then
            RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
        End If
    End Sub

    ''' <summary>
    ''' Enter in either date editor starts a search the same way as the amount editors.
    ''' </summary>
    Private Sub dt_FromDokl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dt_FromDokl.KeyPress
        If Asc(e.KeyChar) = 13 Then
            RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
        End If
    End Sub

    Private Sub dt_ToDokl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dt_ToDokl.KeyPress
        If Asc(e.KeyChar) = 13 Then
            RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
        End If
    End Sub

    ''' <summary>
    ''' Enter while a filter check box has focus also starts a search, so the user can change a
    ''' check box and search without leaving the keyboard.
    ''' </summary>
    Private Sub ChkDatum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ChkDatum.KeyPress
        If Asc(e.KeyChar) = 13 Then
            RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
        End If
    End Sub
    Private Sub ChkCastka_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ChkCastka.KeyPress
        If Asc(e.KeyChar) = 13 Then
            RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
        End If
    End Sub

   
#End Region

#Region "UltraToolbarsManager1_ToolClick"
    ''' <summary>
    ''' Handles clicks on toolbar tools by their Key; tools with other keys are ignored.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Find"
                ' Only the Find tool raises Find with RaiseByFindButton; every other path in this
                ' class uses RaiseByOthersControls.
                RaiseEvent Find(FindEventRaiseBy.RaiseByFindButton)
            Case "ClearFilters"
                ' Clears the column filters of the grid's first band only; filters on child bands
                ' are not touched.
                Me.Grid.DisplayLayout.Bands(0).ColumnFilters.ClearAllFilters()
            Case "DTType"
                ' Raises SwitchDate for the host to act on; no date setting is changed here.
                RaiseEvent SwitchDate()
        End Select
    End Sub

   
#End Region

    ''' <summary>
    ''' Keeps the bar at a fixed height of 26 pixels whenever it is resized, so docking or layout
    ''' cannot stretch it.
    ''' </summary>
    Private Sub AXFindBar_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' Any exception from setting Height inside the Resize handler is swallowed.
            Me.Height = 26
        Catch
        End Try
    End Sub


#Region "Úèetní období"

    ''' <summary>
    ''' ChkUCTMesic and ChkUCTRok changes go through SetTlacitka like the other checks, enabling or
    ''' disabling their combos.
    ''' </summary>
    Private Sub ChkUCTMesic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkUCTMesic.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub ChkUCTRok_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkUCTRok.CheckedChanged
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Raises Find only once Loaded is True; setters that pick an item in code clear Loaded first,
    ''' so only user changes start a search.
    ''' </summary>
    Private Sub CboUCTMesic_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboUCTMesic.ValueChanged
        Try
            If Loaded = True Then
                RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same Loaded guard as the month combo; the UCTCtvrtleti setter clears Loaded around its own
    ''' selection.
    ''' </summary>
    Private Sub Cbo_Ctvrtleti_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbo_Ctvrtleti.ValueChanged
        Try
            If Loaded = True Then
                RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same Loaded guard; the UCTRok setter sets Loaded back to True on exit, so later user changes
    ''' here start a search.
    ''' </summary>
    Private Sub CboUCTRok_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboUCTRok.ValueChanged
        Try
            If Loaded = True Then
                RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Together with the three combo handlers above, this handler starts a search on every user
    ''' change once Loaded is True. Exceptions thrown by the host's Find handler are shown in a
    ''' message box here.
    ''' </summary>
    Private Sub DtUcetni_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DtUcetni.ValueChanged
        Try
            If Loaded = True Then
                RaiseEvent Find(FindEventRaiseBy.RaiseByOthersControls)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Reads the same OptDatum value as FilterDateField; both need a checked option.
    ''' </summary>
    Public ReadOnly Property FColumn_Date() As String
        Get
            Return Me.OptDatum.CheckedItem.DataValue
        End Get
    End Property

    ''' <summary>
    ''' Returns the DataValue of the checked option in OptText; an option must be checked first,
    ''' because CheckedItem is used without a check.
    ''' </summary>
    Public ReadOnly Property FColumn_Text() As String
        Get
            Return Me.OptText.CheckedItem.DataValue
        End Get
    End Property


End Class
