Namespace Uzivatele.ActiveXControls
    ''' <summary>
    ''' Read-only text box showing one person's name, with Get, Open and Clear buttons. The picker
    ''' filters come from ViewType, ViewArchived and ViewJensPokladnou.
    ''' </summary>
    Public Class ctlUzivatel
        Public Event IDOsobaCahnge(ByVal ID As Integer)

        Private iReadOnly As Boolean = False
        ''' <summary>
        ''' -1 means no person, and the text box is then empty.
        ''' </summary>
        Private iIDOsoba As Integer = -1
        ''' <summary>
        ''' The filter fields are read only when Get is clicked, so a change applies to the next
        ''' dialog.
        ''' </summary>
        Private iViewType As Enums.Typ = Enums.Typ.Oboji
        Private iViewArchived As Boolean = False
        Private iViewJesPokladnou As Boolean = False
        ''' <summary>
        ''' Vrací o nastavuje, jaký typ uživatele / Osoby / Zaměstnance se má zobrazit ve vyhledávání
        ''' </summary>
        ''' <value>Enum Uzivatel.Typ</value>
        ''' <returns>Enum Uzivatel.Typ</returns>
        ''' <remarks></remarks>
        Public Property ViewType() As Enums.Typ
            Get
                Return iViewType
            End Get
            Set(ByVal Value As Enums.Typ)
                iViewType = Value
            End Set
        End Property

        ''' <summary>
        ''' Nastavuje, jestli se mají zobrazit i archivovane uživatelé
        ''' </summary>
        ''' <value>Boolean</value>
        ''' <returns>Boolean</returns>
        ''' <remarks></remarks>
        Public Property ViewArchived() As Boolean
            Get
                Return iViewArchived
            End Get
            Set(ByVal Value As Boolean)
                iViewArchived = Value
            End Set
        End Property

        ''' <summary>
        ''' Nastavuje, jestli se mají zobrazit uživatelé, kteří nejsou pokladna.
        ''' </summary>
        ''' <value>Boolean</value>
        ''' <returns>Boolean</returns>
        ''' <remarks></remarks>
        Public Property ViewJensPokladnou() As Boolean
            Get
                Return iViewJesPokladnou
            End Get
            Set(ByVal Value As Boolean)
                iViewJesPokladnou = Value
            End Set
        End Property

        ''' <summary>
        ''' Nastavuje jestli je prvek Readonly
        ''' </summary>
        ''' <value>Boolean</value>
        ''' <returns>Boolean</returns>
        ''' <remarks></remarks>
        Public Property isReadOnly() As Boolean
            Get
                Return iReadOnly
            End Get
            Set(ByVal Value As Boolean)
                iReadOnly = Value
                SetTlacitka()
            End Set
        End Property

        ''' <summary>
        ''' Nastavuje vzhledm tlačítka, podle nastavení.
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub SetTlacitka()
            ' Only Get and Clear follow read-only; Open keeps its own state.
            If iReadOnly Then
                lblUzivatel.ButtonsRight.Item("Get").Enabled = False
                lblUzivatel.ButtonsRight.Item("Clear").Enabled = False
            Else
                lblUzivatel.ButtonsRight.Item("Get").Enabled = True
                lblUzivatel.ButtonsRight.Item("Clear").Enabled = True
            End If
        End Sub

        ''' <summary>
        ''' Vrací ID uživatele - Nastavuje CTL vlastnosti, podle uživatele.
        ''' </summary>
        ''' <value>Integer</value>
        ''' <returns>Integer</returns>
        ''' <remarks></remarks>
        Public Property IDOsoba() As Integer
            Get
                Return iIDOsoba
            End Get
            Set(ByVal Value As Integer)
                ' Setting the ID refreshes the shown name and button state but does not raise
                ' IDOsobaCahnge; only the Get button raises it.
                iIDOsoba = Value
                DoplnInformace(Value)
                SetTlacitka()
            End Set
        End Property


        ''' <summary>
        ''' Nastavuje Viditelnost tlačítka Get
        ''' </summary>
        ''' <value>Boolean</value>
        ''' <returns>Boolean</returns>
        ''' <remarks></remarks>
        Public Property ViewGetButton() As Boolean
            Get
                Return lblUzivatel.ButtonsRight.Item("Get").Visible
            End Get
            Set(ByVal Value As Boolean)
                lblUzivatel.ButtonsRight.Item("Get").Visible = Value
            End Set
        End Property

        ''' <summary>
        ''' Nastavuje viditelnost tlačítka Edit
        ''' </summary>
        ''' <value>Boolean - Vrací, nebo nastavuje true již jsou tlačítko Viditelné, pokud ne pak false</value>
        ''' <returns>Boolean </returns>
        ''' <remarks></remarks>
        Public Property ViewEditButton() As Boolean
            Get
                Return lblUzivatel.ButtonsRight.Item("Open").Visible
            End Get
            Set(ByVal Value As Boolean)
                lblUzivatel.ButtonsRight.Item("Open").Visible = Value
            End Set
        End Property

        ''' <summary>
        ''' Nastavuje Viditelnost tlačítka Clear
        ''' </summary>
        ''' <value>Vrací, nebo nastavuje true již jsou tlačítko Viditelné, pokud ne pak false</value>
        ''' <returns>Boolean </returns>
        ''' <remarks></remarks>
        Public Property ViewClearButton() As Boolean
            Get
                Return lblUzivatel.ButtonsRight.Item("Clear").Visible
            End Get
            Set(ByVal Value As Boolean)
                lblUzivatel.ButtonsRight.Item("Clear").Visible = Value
            End Set
        End Property

        ''' <summary>
        ''' Název prvku
        ''' </summary>
        ''' <value>Název prvku</value>
        ''' <returns>Název prvku</returns>
        ''' <remarks></remarks>
        Public Property Caption() As String
            Get
                Return lblCaption.Text
            End Get
            Set(ByVal Value As String)
                lblCaption.Text = Value
            End Set
        End Property

        ''' <summary>
        ''' Procedura pro nastavení formuláře. Je vyvolána při načítání formuláře.
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub DoplnInformace(ByVal ID As Integer)
            If ID = -1 Then
                lblUzivatel.Text = ""
            Else
                ' Any value other than -1, including 0, is passed to Uzivatel.JmenoUzivatele.
                lblUzivatel.Text = Uzivatel.JmenoUzivatele(ID)
            End If
        End Sub

        ''' <summary>
        ''' Procedura pro změnu vzhledu prvky v závislosti na změně velikosti formuláře. Je vyvolána, když je formulář zmenšován nebo zvětšován.
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub clt_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
            Try
                ' Height is pinned to 22 to match the designer layout, so only the width can
                ' change. Exceptions while resizing are ignored.
                Me.Height = 22
            Catch
            End Try
        End Sub

        ''' <summary>
        ''' Ovládájí chování tlačítek v lblUzivatel .. Tlačítko Get , CLear a Open
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub lblUzivatel_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles lblUzivatel.EditorButtonClick
            Dim ReturnID As Integer
            Select Case e.Button.Key
                Case "Get"
                    ' Read-only is checked here as well as by disabling the button.
                    If Not isReadOnly Then
                        ReturnID = Uzivatele.UI.List(iIDOsoba, iViewType, iViewArchived, iViewJesPokladnou)
                        ' List returns -1 on cancel. Only positive IDs replace the current one, so
                        ' cancelling keeps the previous person.
                        If ReturnID > 0 Then
                            Me.IDOsoba = ReturnID
                        End If
                        ' Raised after every Get click on an editable control, even on cancel, and
                        ' carries the current, possibly unchanged, ID.
                        RaiseEvent IDOsobaCahnge(IDOsoba)
                    End If
                Case "Open"

                Case "Clear"
                    ' Goes through the property so the text clears and the buttons refresh.
                    Me.IDOsoba = -1
            End Select
        End Sub


    End Class

End Namespace
