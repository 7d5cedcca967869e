' Displays the images stored in the database for one document, one at a time, with zoom, stretch
' and manual scrolling. Nacist fills the toolbar combo "CboImage" with image IDs and names in
' SortIndex order. LoadImage fetches the selected bitmap through BinaryImages.GetImage, fits it to
' the panel and records its pixel size. The zoom methods resize pc_Picture and then call
' pn_Image_Resize, which centres the picture or shows the scrollbars. Set_Tlacitka recomputes
' which buttons and tools are enabled from the combo's item count, its selected index and
' pc_Picture's Dock mode. Add and Delete change rows through BinaryImages and then call Nacist, so
' the list, picture and button state are rebuilt together.
Imports Core.Images
Public Class ImageView
    ''' <summary>
    ''' Set by LoadImage to the loaded bitmap's pixel size, and used by Zoom(Percent) as its 100%
    ''' base; both stay 0 until LoadImage has run, so Zoom before any image is loaded computes a
    ''' size of 0.
    ''' </summary>
    Public OriginalSize_Width As Integer
    Public OriginalSize_Height As Integer
    ''' <summary>
    ''' Document key used by the image query and by Add; it stays -1, with the type at its default
    ''' enum member, until Nacist(IDDokument, Typ) is called.
    ''' </summary>
    Private iIDDokument As Integer = -1
    Private iTypDokumentu As IO.Files.Enums.AttachDocType = IO.Files.Enums.AttachDocType.vsechny_

    ''' <summary>
    ''' The combo is still empty at this point, so after the placeholder image is fitted,
    ''' Set_Tlacitka takes its zero-items branch and disables the navigation, zoom and delete
    ''' controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        pc_Picture.Image = My.Resources.noimage
        ZoomOptimal()
        Set_Tlacitka()
    End Sub

#Region "Properties & ... "
    ''' <summary>
    ''' The getter reads only the top panel, so it reflects the other two only while they are set
    ''' through this property.
    ''' </summary>
    Public Property Border() As Boolean
        Get
            Return Pn_Border_Top.Visible
        End Get
        Set(ByVal value As Boolean)
            Pn_Border_Top.Visible = value
            Pn_Border_Left.Visible = value
            Pn_Border_Right.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' The getter reports only BtnAdd's visibility and treats the five buttons as one group.
    ''' </summary>
    Public Property ViewControlButtons() As Boolean
        Get
            Return BtnAdd.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.BtnAdd.Visible = value
            Me.BtnDelete.Visible = value
            Me.BtnDalsi.Visible = value
            Me.BtnZpet.Visible = value
            Me.BtnOptimal.Visible = value
        End Set
    End Property
#End Region
#Region "Nacitani obrazku"
    ''' <summary>
    ''' Nacte daneho dokumentu obrazky
    ''' </summary>
    Public Sub Nacist(ByVal IDDokument As Integer, ByVal Typ As IO.Files.Enums.AttachDocType)
        iIDDokument = IDDokument
        iTypDokumentu = Typ
        Nacist()
    End Sub
    ''' <summary>
    ''' Nacte obrazky daneho dokumentu (ulozeneho) z databaze
    ''' </summary>
    Public Sub Nacist()
        Try
            Dim cb As Infragistics.Win.UltraWinToolbars.ComboBoxTool = UltraToolbarsManager1.Tools("CboImage")
            cb.ValueList.ValueListItems.Clear()

            Dim rs As New ADODB.Recordset
            ' The numeric ID and the enum are concatenated into the SQL text, and the enum appears
            ' as its numeric value; the SortIndex order becomes the combo order that previous/next
            ' navigation follows.
            rs.Open("SELECT * from GLOBAL_Images where ID_Doc=" & iIDDokument & " AND ID_DocType=" & iTypDokumentu & " Order by SortIndex", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Do While Not rs.EOF()
                ' Val turns the ID column into a number for the item's data value, which LoadImage
                ' and Delete later read back as the combo Value; appending "" before Trim turns a
                ' null name into an empty string.
                cb.ValueList.ValueListItems.Add(Val(rs.Fields("ID").Value), Trim(rs.Fields("Obrazek_Nazev").Value & ""))
                rs.MoveNext()
            Loop
            rs.Close()
            ' Selecting index 0 is followed by an explicit LoadImage with the first row's ID, so
            ' the picture is shown even when no value-changed event fires.
            If cb.ValueList.ValueListItems.Count > 0 Then
                cb.SelectedIndex = 0
                cb.SharedProps.Enabled = True
                LoadImage(cb.Value)
            Else
                cb.SharedProps.Enabled = False
                pc_Picture.Image = My.Resources.noimage
                ZoomOptimal()
            End If
        Catch
            ' Any query or loading error is only reported; Set_Tlacitka below still runs, so the
            ' buttons match whatever the combo holds.
            MsgBox(Err.Description)
        End Try
        Set_Tlacitka()
    End Sub
#End Region
#Region "Tlacitka"
    ''' <summary>
    ''' Prida obrazek a priradi
    ''' </summary>
    Public Sub Add()
        Try
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Core.Images.BinaryImages.Insert(OpenFileDialog1.FileName, iIDDokument, iTypDokumentu, OpenFileDialog1.FileName, "Popis")
                Nacist()
            End If
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Odstrani vybraný obrázek
    ''' </summary>
    Public Sub Delete()
        Try
            If MsgBox(Translator.LocalizedStringByKey("<LS:256#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            Core.Images.BinaryImages.Delete(CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).Value)
            Nacist()
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub
#End Region
#Region "Zoom"
    ''' <summary>
    ''' Nastaví stav tlač tlačítek
    ''' </summary>
    Private Sub Set_Tlacitka()
        Dim ValueCount As Integer = CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).ValueList.ValueListItems.Count
        Try
            ' Plus and minus are disabled while the picture is docked Fill, because Fill docking
            ' overrides any Width or Height they set, and also when there are no images.
            If pc_Picture.Dock = DockStyle.Fill Or ValueCount = 0 Then
                UltraToolbarsManager1.Tools("Minus").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Plus").SharedProps.Enabled = False
            Else
                UltraToolbarsManager1.Tools("Minus").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Plus").SharedProps.Enabled = True
            End If

            If ValueCount = 0 Then 'Není vybraná žádná možnost z combo roletky
                UltraToolbarsManager1.Tools("CboImage").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Minus").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Plus").SharedProps.Enabled = False

                UltraToolbarsManager1.Tools("Stretch").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Size25").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Size50").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Size100").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Size125").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Size150").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Size200").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Size300").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("SizeOptimal").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Vpred").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Vzad").SharedProps.Enabled = False

                BtnDalsi.Enabled = False
                BtnZpet.Enabled = False
                BtnOptimal.Enabled = False
                BtnDelete.Enabled = False
            ElseIf ValueCount = 1 Then
                UltraToolbarsManager1.Tools("CboImage").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Stretch").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size25").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size50").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size100").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size125").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size150").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size200").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size300").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("SizeOptimal").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Vpred").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Vzad").SharedProps.Enabled = False
                BtnDalsi.Enabled = False
                BtnZpet.Enabled = False
                BtnOptimal.Enabled = True
                BtnDelete.Enabled = True
            ElseIf ValueCount > 1 Then
                UltraToolbarsManager1.Tools("CboImage").SharedProps.Enabled = False
                UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Stretch").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size25").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size50").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size100").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size125").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size150").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size200").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("Size300").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("SizeOptimal").SharedProps.Enabled = True
                UltraToolbarsManager1.Tools("CboImage").SharedProps.Enabled = True
                BtnOptimal.Enabled = True
                BtnDelete.Enabled = True
                ' The back controls are disabled on the first item and the forward controls on the
                ' last, so index changes from the buttons stay within 0 to Count-1.
                If CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex = 0 Then
                    UltraToolbarsManager1.Tools("Vzad").SharedProps.Enabled = False
                    BtnZpet.Enabled = False
                Else
                    UltraToolbarsManager1.Tools("Vzad").SharedProps.Enabled = True
                    BtnZpet.Enabled = True
                End If
                If CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex = CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).ValueList.ValueListItems.Count - 1 Then
                    UltraToolbarsManager1.Tools("Vpred").SharedProps.Enabled = False
                    BtnDalsi.Enabled = False
                Else
                    UltraToolbarsManager1.Tools("Vpred").SharedProps.Enabled = True
                    BtnDalsi.Enabled = True
                End If
            End If
            If ValueCount > 0 Then
                ' Shows a 1-based position: index 0 of 4 items gives "1 z 4".
                UltraToolbarsManager1.Tools("LblInfo").SharedProps.Caption = (CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex + 1) & " z " & CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).ValueList.ValueListItems.Count
            Else
                UltraToolbarsManager1.Tools("LblInfo").SharedProps.Caption = ""
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Event: Podle velikosti obrazku se nastaví na střed
    ''' </summary>
    Private Sub pn_Image_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles pn_Image.Resize
        'Horizontal
        Try
            If pc_Picture.Width <= pn_Image.Width Then
                pc_Picture.Left = (pn_Image.Width / 2) - (pc_Picture.Width / 2)
                PanelScrollHorizontal.Visible = False
            Else
                pc_Picture.Left = 0
                PanelScrollHorizontal.Visible = True
                ' The reachable scroll range equals the overflow. A picture 1000 wide in a panel 629 wide
                ' gives a reachable value of 371, and the scroll handler then moves Left from 0 down to -371.
                SB_Horiz.Maximum = pc_Picture.Width - pn_Image.Width + SB_Horiz.LargeChange - 1
                SB_Horiz.SmallChange = 1
            End If
        Catch
        End Try
        ' The vertical axis follows the same rule, and pnRoh is shown and hidden together with
        ' SB_Vert.
        Try
            If pc_Picture.Height <= pn_Image.Height Then
                pc_Picture.Top = (pn_Image.Height / 2) - (pc_Picture.Height / 2)
                SB_Vert.Visible = False
                pnRoh.Visible = False
            Else
                pc_Picture.Top = 0
                SB_Vert.Visible = True
                pnRoh.Visible = True
                SB_Vert.Maximum = pc_Picture.Height - pn_Image.Height + SB_Vert.LargeChange - 1
                SB_Vert.SmallChange = 1
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Event: Zmena vertikalni scroll barou
    ''' </summary>
    Private Sub SB_Vert_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SB_Vert.Scroll
        Try
            pc_Picture.Top = (e.NewValue * -1)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Event: Zmena horizotální scroll barou
    ''' </summary>
    Private Sub SB_Horiz_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SB_Horiz.Scroll
        Try
            pc_Picture.Left = (e.NewValue * -1)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' StretchImage makes the bitmap scale with the box. Each call multiplies the current size by
    ''' 1.2, rounding to Integer, so zoom steps compound: 500 becomes 600, then 720.
    ''' </summary>
    Public Sub Zoom_Plus()
        Try
            pc_Picture.SizeMode = PictureBoxSizeMode.StretchImage
            pc_Picture.Width = pc_Picture.Width * 1.2
            pc_Picture.Height = pc_Picture.Height * 1.2
            pn_Image_Resize(New Object, New EventArgs)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Shrinks by 0.8 per call, which is not the inverse of Zoom_Plus: 500 * 1.2 * 0.8 gives 480,
    ''' not 500.
    ''' </summary>
    Public Sub Zoom_Minus()
        Try
            pc_Picture.SizeMode = PictureBoxSizeMode.StretchImage
            pc_Picture.Width = pc_Picture.Width * 0.8
            pc_Picture.Height = pc_Picture.Height * 0.8
            pn_Image_Resize(New Object, New EventArgs)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Undocking comes first so that AutoSize can set the box to the bitmap's own pixel size; the
    ''' resize call then re-centres it or shows the scrollbars.
    ''' </summary>
    Public Sub Zoom_Original()
        Try
            pc_Picture.Dock = Windows.Forms.DockStyle.None
            pc_Picture.SizeMode = PictureBoxSizeMode.AutoSize
            pn_Image_Resize(New Object, New EventArgs)
            Set_Tlacitka()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The new size comes from ImagesFunctions.GetOptimalImageSize, given the bitmap size and the
    ''' panel size. Undocking first lets that size take effect, and any error, such as a missing
    ''' image, is swallowed.
    ''' </summary>
    Public Sub ZoomOptimal()
        Try
            pc_Picture.Dock = Windows.Forms.DockStyle.None
            pc_Picture.SizeMode = PictureBoxSizeMode.StretchImage
            pc_Picture.Size = ImagesFunctions.GetOptimalImageSize(pc_Picture.Image.Size, pn_Image.Size)
            pn_Image_Resize(New Object, New EventArgs)
            Set_Tlacitka()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Toggles between filling the panel and the bitmap's own size. Only the return path calls
    ''' pn_Image_Resize, because the Fill path lets the docking set the position and size.
    ''' </summary>
    Public Sub Zoom_Stretch()
        Try
            If pc_Picture.Dock <> DockStyle.Fill Then
                pc_Picture.SizeMode = PictureBoxSizeMode.StretchImage
                pc_Picture.Dock = DockStyle.Fill
            Else
                pc_Picture.SizeMode = PictureBoxSizeMode.AutoSize
                pc_Picture.Dock = Windows.Forms.DockStyle.None
                pn_Image_Resize(New Object, New EventArgs)
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Zvětší nebo zmenší aktuální obrázek
    ''' </summary>
    ''' <param name="Percent">Procenta na kolik procent se to zvětší (100% = original, 50% = Polovina)</param>
    Public Sub Zoom(ByVal Percent As Integer)
        Try
            pc_Picture.SizeMode = PictureBoxSizeMode.StretchImage
            pc_Picture.Width = OriginalSize_Width / 100 * Percent
            pc_Picture.Height = OriginalSize_Height / 100 * Percent
            pn_Image_Resize(New Object, New EventArgs)
        Catch
        End Try
    End Sub
#End Region
#Region "Tlacitka Popup"
    ''' <summary>
    ''' These popup handlers pass each action to the same public methods the toolbar uses; some
    ''' follow up with Set_Tlacitka and some do not.
    ''' </summary>
    Private Sub mn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Add()
        Set_Tlacitka()
    End Sub

    Private Sub mn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Delete()
        Set_Tlacitka()
    End Sub

    Private Sub mn_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub mn_SetOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub mn_Prev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).ValueList.SelectedIndex = CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).ValueList.SelectedIndex - 1
        Catch
        End Try
    End Sub

    Private Sub mn_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).ValueList.SelectedIndex = CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).ValueList.SelectedIndex + 1
        Catch
        End Try
    End Sub

    Private Sub mn_Zoom_Orig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Zoom_Original()
        Set_Tlacitka()
    End Sub

    Private Sub mn_Zoom_Minus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Zoom_Minus()
        Set_Tlacitka()
    End Sub

    Private Sub mn_Zoom_Plus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Zoom_Plus()
        Set_Tlacitka()
    End Sub

    Private Sub mn_Stretch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Zoom_Stretch()
        Set_Tlacitka()
    End Sub

    Private Sub mn_Zoom_25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Zoom(25)
    End Sub

    Private Sub mn_Zoom_50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Zoom(50)
    End Sub

    Private Sub mn_Zoom_75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Zoom(75)
    End Sub

    Private Sub mn_Zoom_150_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Zoom(150)
    End Sub

    Private Sub mn_Zoom_200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Zoom(200)
    End Sub
#End Region

    ''' <summary>
    ''' Tool keys select the action. "Size100" uses Zoom_Original, which also undocks the picture.
    ''' "CboImage" and "LblInfo" have no click action. Set_Tlacitka runs once more after the Try, so
    ''' the buttons are refreshed even when an action fails.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Dim nazev As String = e.Tool.Key
            Select Case nazev
                Case "Add"
                    Add()
                    Set_Tlacitka()
                Case "Delete"
                    Delete()
                    Set_Tlacitka()
                Case "CboImage"
                Case "Vzad"
                    ' Only the index changes here; the new image is loaded by the ToolValueChanged
                    ' handler, and Set_Tlacitka disables this tool at index 0.
                    CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex = CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex - 1
                Case "Vpred"
                    CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex = CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex + 1
                Case "LblInfo"
                Case "Minus"
                    Zoom_Minus()
                    Set_Tlacitka()
                Case "Plus"
                    Zoom_Plus()
                    Set_Tlacitka()
                Case "Stretch"
                    Zoom_Stretch()
                    Set_Tlacitka()
                Case "SizeOptimal"
                    ZoomOptimal()
                    Set_Tlacitka()
                Case "Size25"
                    Zoom(25)
                    Set_Tlacitka()
                Case "Size50"
                    Zoom(50)
                    Set_Tlacitka()
                Case "Size100"
                    Zoom_Original()
                    Set_Tlacitka()
                Case "Size125"
                    Zoom(125)
                    Set_Tlacitka()
                Case "Size150"
                    Zoom(150)
                    Set_Tlacitka()
                Case "Size200"
                    Zoom(200)
                    Set_Tlacitka()
                Case "Size300"
                    Zoom(300)
                    Set_Tlacitka()
            End Select
        Catch
        End Try
        Set_Tlacitka()
    End Sub

    ''' <summary>
    ''' Reloads from CboImage's Value whatever tool raised the event, so any index change (toolbar
    ''' arrows, BtnZpet or BtnDalsi) shows the matching image.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolValueChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolEventArgs) Handles UltraToolbarsManager1.ToolValueChanged
        Try
            LoadImage(CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).Value)
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' The order matters: the image is assigned first, because ZoomOptimal sizes the box from
    ''' pc_Picture.Image. OriginalSize is read from the bitmap afterwards, so later Zoom presets
    ''' scale from pixels and not from the fitted size.
    ''' </summary>
    Private Sub LoadImage(ByVal IDImage As Integer)
        Try
            pc_Picture.Image = BinaryImages.GetImage(IDImage)
            Set_Tlacitka()
            ZoomOptimal()
            pn_Image_Resize(New Object, New EventArgs)
            ' OriginalSize holds the bitmap's pixel size. Zoom(Percent) scales from this size:
            ' a 400x300 bitmap and Zoom(50) gives 200x150.
            OriginalSize_Height = pc_Picture.Image.Height
            OriginalSize_Width = pc_Picture.Image.Width
            Set_Tlacitka()
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' No Set_Tlacitka is needed here, because Add reloads through Nacist, which ends by refreshing
    ''' the buttons.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Add()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Delete()
    End Sub

    ''' <summary>
    ''' There is no Try here; stepping below the first image is prevented by Set_Tlacitka disabling
    ''' this button at index 0. The image itself is loaded by the value-changed handler.
    ''' </summary>
    Private Sub BtnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZpet.Click
        CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex = CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex - 1
    End Sub

    ''' <summary>
    ''' Set_Tlacitka disables this button on the last item, so the index never passes Count-1.
    ''' </summary>
    Private Sub BtnDalsi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDalsi.Click
        CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex = CType(UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex + 1
    End Sub

    Private Sub BtnOptimal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOptimal.Click
        ZoomOptimal()
        Set_Tlacitka()
    End Sub

End Class
