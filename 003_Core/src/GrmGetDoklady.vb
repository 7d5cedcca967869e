' Hosts the document-list control Seznam_Doklady1 as a modal picker and returns the ID of the
' chosen row to the caller. Each constructor copies its arguments, or fixed defaults, into the
' control's view flags, contact filter and date range, then calls Nacist once everything is set.
' When the user confirms with OK, the Closing handler checks that a row is selected and puts its
' "ID" cell value in Tag. Without a selection it cancels the close so the user can choose again.
' The caller reads Tag after ShowDialog returns OK.
Imports System.Windows.Forms
Public Class GrmGetDoklady
    Private iIDKontakt As Integer = -1
    Private iViewPrijateDoklady As Boolean = True
    Private iViewVydaneDoklady As Boolean = True
    Private iViewZapocty As Boolean = True
    Private iViewFactoring As Boolean = True
    Private iViewInterniDoklady As Boolean = True
    Private iViewStavUhrady As Doklady.Enums.StavUhrady = Doklady.Enums.StavUhrady._NA
    Private iViewPrijateDodaciListy As ZobrazeniDodacichListu = ZobrazeniDodacichListu._NA

    ''' <summary>
    ''' Fullest overload: the caller sets every document-type flag, the payment state, the
    ''' delivery-note mode and the date filter. IxlezaCaption1 holds the date range, and
    ''' DateFromChecked turns that filter on or off.
    ''' </summary>
    Public Sub New(ByVal IDKontakt As Integer, _
                  ByVal TypFiltru As Seznam_Doklady.FiltrKontaktu, _
                  ByVal ViewPrijateDoklady As Boolean, _
                  ByVal ViewVydaneDoklady As Boolean, _
                  ByVal ViewZapocty As Boolean, _
                  ByVal ViewFactoring As Boolean, _
                  ByVal ViewInterniDoklady As Boolean, _
                  ByVal FiltrovatDatum As Boolean, _
                  ByVal DatumOd As Date, _
                  ByVal DatumDo As Date, _
                  ByVal ViewStavUhrady As Doklady.Enums.StavUhrady, _
                  ByVal iViewPrijateDodaciListy As ZobrazeniDodacichListu)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Seznam_Doklady1.VeiwPrijateDoklady = ViewPrijateDoklady
        Me.Seznam_Doklady1.ViewVydaneDoklady = ViewVydaneDoklady
        Me.Seznam_Doklady1.ViewFactoring = ViewFactoring
        Me.Seznam_Doklady1.ViewZapocty = ViewZapocty
        Me.Seznam_Doklady1.ViewInterniDoklady = ViewInterniDoklady
        Me.Seznam_Doklady1.ViewStavUhrady = ViewStavUhrady
        ' The parameter has the same name as the class field, so this reads the argument passed
        ' in. The field itself keeps _NA. This is the only overload that sets
        ' ViewPrijateDodaciListy; the others leave whatever value the control already has.
        Me.Seznam_Doklady1.ViewPrijateDodaciListy = iViewPrijateDodaciListy
        Me.Seznam_Doklady1.TypFiltruKontaktu = TypFiltru
        Me.Seznam_Doklady1.IDKontakt = IDKontakt
        Me.Seznam_Doklady1.IxlezaCaption1.DateFrom = DatumOd
        Me.Seznam_Doklady1.IxlezaCaption1.DateTo = DatumDo
        Me.Seznam_Doklady1.IxlezaCaption1.DateFromChecked = FiltrovatDatum
        ' Nacist is called only after every property above is assigned, so it sees the final
        ' filter values. InitializeComponent must run first because it creates Seznam_Doklady1.
        Seznam_Doklady1.Nacist()
    End Sub

    ''' <summary>
    ''' Shows all document types for any contact, with no payment-state filter. IDKontakt -1 is
    ''' paired with FiltrKontaktu.vsechno_.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Seznam_Doklady1.VeiwPrijateDoklady = True
        Me.Seznam_Doklady1.ViewVydaneDoklady = True
        Me.Seznam_Doklady1.ViewFactoring = True
        Me.Seznam_Doklady1.ViewZapocty = True
        Me.Seznam_Doklady1.ViewInterniDoklady = True
        Me.Seznam_Doklady1.ViewStavUhrady = Doklady.Enums.StavUhrady._NA
        Me.Seznam_Doklady1.TypFiltruKontaktu = Seznam_Doklady.FiltrKontaktu.vsechno_
        Me.Seznam_Doklady1.IDKontakt = -1
        ' Both dates are Now and the date filter is switched on, so at first the range covers only
        ' the current moment. The user can widen it in the caption control.
        Me.Seznam_Doklady1.IxlezaCaption1.DateFrom = Now
        Me.Seznam_Doklady1.IxlezaCaption1.DateTo = Now
        Me.Seznam_Doklady1.IxlezaCaption1.DateFromChecked = True
        Seznam_Doklady1.Nacist()
    End Sub

    ''' <summary>
    ''' Same as the fullest overload, minus the date arguments. The date filter is forced on with
    ''' both ends set to Now, as in the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal IDKontakt As Integer, _
                    ByVal TypFiltru As Seznam_Doklady.FiltrKontaktu, _
                    ByVal ViewPrijateDoklady As Boolean, _
                    ByVal ViewVydaneDoklady As Boolean, _
                    ByVal ViewZapocty As Boolean, _
                    ByVal ViewFactoring As Boolean, _
                    ByVal ViewInterniDoklady As Boolean, _
                    ByVal ViewStavUhrady As Doklady.Enums.StavUhrady)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Seznam_Doklady1.VeiwPrijateDoklady = ViewPrijateDoklady
        Me.Seznam_Doklady1.ViewVydaneDoklady = ViewVydaneDoklady
        Me.Seznam_Doklady1.ViewFactoring = ViewFactoring
        Me.Seznam_Doklady1.ViewZapocty = ViewZapocty
        Me.Seznam_Doklady1.ViewInterniDoklady = ViewInterniDoklady
        Me.Seznam_Doklady1.ViewStavUhrady = ViewStavUhrady
        Me.Seznam_Doklady1.TypFiltruKontaktu = TypFiltru
        Me.Seznam_Doklady1.IDKontakt = IDKontakt
        Me.Seznam_Doklady1.IxlezaCaption1.DateFrom = Now
        Me.Seznam_Doklady1.IxlezaCaption1.DateTo = Now
        Me.Seznam_Doklady1.IxlezaCaption1.DateFromChecked = True
        Seznam_Doklady1.Nacist()
    End Sub

    ''' <summary>
    ''' Filters by contact and date range and by payment state. All five document-type flags are
    ''' forced to True.
    ''' </summary>
    Public Sub New(ByVal IDKontakt As Integer, _
                    ByVal TypFiltru As Seznam_Doklady.FiltrKontaktu, _
                    ByVal FiltrovatDatum As Boolean, _
                    ByVal DatumOd As Date, _
                    ByVal DatumDo As Date, _
                    ByVal ViewStavUhrady As Doklady.Enums.StavUhrady)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Seznam_Doklady1.VeiwPrijateDoklady = True
        Me.Seznam_Doklady1.ViewVydaneDoklady = True
        Me.Seznam_Doklady1.ViewFactoring = True
        Me.Seznam_Doklady1.ViewZapocty = True
        Me.Seznam_Doklady1.ViewInterniDoklady = True
        Me.Seznam_Doklady1.ViewStavUhrady = ViewStavUhrady
        Me.Seznam_Doklady1.TypFiltruKontaktu = TypFiltru
        Me.Seznam_Doklady1.IDKontakt = IDKontakt
        Me.Seznam_Doklady1.IxlezaCaption1.DateFrom = DatumOd
        Me.Seznam_Doklady1.IxlezaCaption1.DateTo = DatumDo
        Me.Seznam_Doklady1.IxlezaCaption1.DateFromChecked = FiltrovatDatum
        Seznam_Doklady1.Nacist()
    End Sub


    ''' <summary>
    ''' Shows every contact (vsechno_, ID -1) and all document types. Only the date range and
    ''' payment state come from the caller.
    ''' </summary>
    Public Sub New(ByVal FiltrovatDatum As Boolean, _
                     ByVal DatumOd As Date, _
                     ByVal DatumDo As Date, _
                     ByVal ViewStavUhrady As Doklady.Enums.StavUhrady)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Seznam_Doklady1.VeiwPrijateDoklady = True
        Me.Seznam_Doklady1.ViewVydaneDoklady = True
        Me.Seznam_Doklady1.ViewFactoring = True
        Me.Seznam_Doklady1.ViewZapocty = True
        Me.Seznam_Doklady1.ViewInterniDoklady = True
        Me.Seznam_Doklady1.ViewStavUhrady = ViewStavUhrady
        Me.Seznam_Doklady1.TypFiltruKontaktu = Seznam_Doklady.FiltrKontaktu.vsechno_
        Me.Seznam_Doklady1.IDKontakt = -1
        Me.Seznam_Doklady1.IxlezaCaption1.DateFrom = DatumOd
        Me.Seznam_Doklady1.IxlezaCaption1.DateTo = DatumDo
        Me.Seznam_Doklady1.IxlezaCaption1.DateFromChecked = FiltrovatDatum
        Seznam_Doklady1.Nacist()
    End Sub

    ''' <summary>
    ''' Closing runs when BtnOK or BtnStorno calls Close, after DialogResult has been set, so the
    ''' Select sees the button's result. Any result other than OK, including closing from the title
    ''' bar, closes with no check and leaves Tag unchanged.
    ''' </summary>
    Private Sub GrmGetDoklady_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    ' Row 0 is the first selected row. ValidateForm has just confirmed that at
                    ' least one exists, so this index cannot be out of range. If several rows are
                    ' selected, only the first one's ID is returned.
                    Tag = Seznam_Doklady1.Grd.Selected.Rows(0).Cells.Item("ID").Value
                Else
                    ' nastavim ze formular jeste nema DialogResult
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    ' Zrusim eventu Closing
                    e.Cancel = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns False and shows the localized message when no grid row is selected. Otherwise
    ''' returns True.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If Seznam_Doklady1.Grd.Selected.Rows.Count = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:2216#>"), MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' DialogResult is set before Close so the Closing handler can tell OK from Cancel.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Modes passed through to the list's ViewPrijateDodaciListy. _NA (-1) is the field's default.
    ''' The numbers are the ones the control expects and are not consecutive.
    ''' </summary>
    Public Enum ZobrazeniDodacichListu
        _NA = -1
        ZobrazitJenDodaciListy = 1
        NezobrazovatDodaciListy = 2
        ZobrazitJenDodaciListyNesparovane = 5
        NezobrazovatDodaciListyNesparovane = 6
    End Enum

End Class
