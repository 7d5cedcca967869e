' Shows the pictures stored for one product, lets the user browse, add and delete them, and zoom
' or scroll the picture on screen. Nacist fills the CboImage combo from SKLAD_Produkty_Obrazky in
' SortIndex order, with each row's ID as the item value. A change of the combo value starts the
' BackgroundWorker eh, which fetches that picture off the UI thread and hands it to
' RunWorkerCompleted for display and fitting. The zoom methods change pc_Picture's size mode, dock
' and size, then call pn_Image_Resize themselves to centre the picture in pn_Image or show scroll
' bars. Set_Tlacitka is the single place that enables tools and buttons, and most actions end with
' a call to it.
Imports Core.SharedUserControls
Imports Infragistics.Win.UltraWinToolbars

Public Class ImageViewProducts

    ''' <summary>
    ''' Width of pc_Picture measured right after the last successful load and fit, in pixels, with
    ''' OriginalSize_Height as its pair. Zoom scales from these two fields, so Zoom(50) on a picture
    ''' fitted to 400 by 300 gives 200 by 150. Both stay 0 until a load succeeds.
    ''' </summary>
    Public OriginalSize_Width As Integer
    Public OriginalSize_Height As Integer
    ''' <summary>
    ''' Product whose pictures are listed. It stays -1 until Nacist(IDProdukt) stores a real id, and
    ''' it is read by the query and by Add.
    ''' </summary>
    Private iIDProdukt As Integer = -1

#Region "Events"


#End Region


#Region "Methods"

    ''' <summary>
    ''' Starts with the placeholder fitted to the panel. The combo is still empty here, so
    ''' Set_Tlacitka disables the picture tools until Nacist fills it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        Me.pc_Picture.Image = My.Resources.noimage
        Me.ZoomOptimal()
        Me.Set_Tlacitka()

    End Sub

    ''' <summary>
    ''' Stores the id before reloading, because the parameterless Nacist and Add both read it from
    ''' iIDProdukt.
    ''' </summary>
    Public Sub Nacist(ByVal IDProdukt As Integer)

        Me.iIDProdukt = IDProdukt
        Me.Nacist()


    End Sub


    ''' <summary>
    ''' Rebuilds the CboImage list for the current product. Only ids and names are read here; the
    ''' picture bytes are fetched later by the worker when the combo value changes.
    ''' </summary>
    Public Sub Nacist()

        Dim obj As Infragistics.Win.UltraWinToolbars.ComboBoxTool

        Try
            obj = Me.UltraToolbarsManager1.Tools("CboImage")

            ' Cleared first so that a reload, as after Add or Delete, keeps no entries from the
            ' previous list.
            obj.ValueList.ValueListItems.Clear()

            Dim dr As SqlClient.SqlDataReader
            Dim cm As New SqlClient.SqlCommand

            Try

                cm.CommandText = "SELECT ID,Obrazek_Nazev  from SKLAD_Produkty_Obrazky where ID_Produkt=@ID_Produkt Order by SortIndex"
                cm.Parameters.AddWithValue("@ID_Produkt", Me.iIDProdukt)
                cm.Connection = NETCore.Database.Connection

                dr = cm.ExecuteReader

                Do While dr.Read


                    ' Val turns the ID column into the item's data value, which is later passed to
                    ' the worker and to Delete. Concatenating with an empty string turns a null
                    ' name into an empty string before Trim.
                    obj.ValueList.ValueListItems.Add(Val(dr.Item("ID")), Trim(dr.Item("Obrazek_Nazev") & ""))

                Loop

            Catch ex As Exception

                ' In the Events interface, errors go to the event log instead of a message box.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If

            Finally
                ' Runs after success and after failure, so the reader and command reach
                ' NETCore.Database.Close in both cases. After an error, the list keeps whatever
                ' rows were read before it.
                NETCore.Database.Close(dr, cm)
            End Try

            ' Selecting the first entry puts its ID into the combo's Value, the id that
            ' ToolValueChanged hands to the worker. With no rows, the tool is disabled and the
            ' placeholder is fitted instead.
            If obj.ValueList.ValueListItems.Count > 0 Then
                obj.SelectedIndex = 0
                obj.SharedProps.Enabled = True

            Else
                obj.SharedProps.Enabled = False
                pc_Picture.Image = My.Resources.noimage
                Me.ZoomOptimal()

            End If

        Catch
            ' Errors outside the inner query block go to a plain message box, whatever the
            ' interface type.
            MsgBox(Err.Description)
        End Try

        ' Refreshes the tools for the new item count and selection.
        Me.Set_Tlacitka()


    End Sub

    ''' <summary>
    ''' Stores a picture file for the current product and reloads the list. The chosen path is
    ''' passed twice together with the fixed text "Popis". Cancelling the dialog changes nothing.
    ''' </summary>
    Public Sub Add()


        Try

            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Images.BinaryImagesProducts.Insert(OpenFileDialog1.FileName, Me.iIDProdukt, OpenFileDialog1.FileName, "Popis")
                ' The reload selects the first entry again, not the newly added one.
                Me.Nacist()

            End If

        Catch
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation with a localized text, then deletes the stored picture whose ID is the
    ''' combo's current Value. The reload that follows selects the first remaining entry, or shows
    ''' the placeholder when none is left.
    ''' </summary>
    Public Sub Delete()

        Try

            If MsgBox(Translator.LocalizedStringByKey("<LS:256#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then


                Images.BinaryImagesProducts.Delete(CInt(CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).Value))
                Me.Nacist()

            End If

        Catch
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Derives the enabled state of the toolbar tools and buttons from four inputs: whether eh is
    ''' busy, the item count, the selected index, and whether pc_Picture is docked to fill.
    ''' </summary>
    Private Sub Set_Tlacitka()
        Dim iCount As Integer

        ' While a picture is being fetched, everything is disabled and the method leaves early, so
        ' no navigation or delete can change the selection during a load. RunWorkerCompleted calls
        ' this method again once the worker is done.
        If Me.eh.IsBusy Then

            Me.UltraToolbarsManager1.Tools("CboImage").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False

            Me.UltraToolbarsManager1.Tools("Minus").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Plus").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Stretch").SharedProps.Enabled = False

            Me.UltraToolbarsManager1.Tools("Size25").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Size50").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Size100").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Size125").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Size150").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Size200").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Size300").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("SizeOptimal").SharedProps.Enabled = False

            Me.UltraToolbarsManager1.Tools("Vpred").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Vzad").SharedProps.Enabled = False

            Me.BtnDalsi.Enabled = False
            Me.BtnZpet.Enabled = False
            Me.BtnOptimal.Enabled = False
            Me.BtnDelete.Enabled = False

            Me.UltraToolbarsManager1.Tools("Minus").SharedProps.Enabled = False
            Me.UltraToolbarsManager1.Tools("Plus").SharedProps.Enabled = False

            Exit Sub

        End If

        iCount = CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).ValueList.ValueListItems.Count

        Try

            ' Plus and Minus change the box size, which docking to fill overrides, so they are off
            ' in that mode. The zero-count branch below turns them off again.
            If Me.pc_Picture.Dock = DockStyle.Fill Or iCount = 0 Then

                Me.UltraToolbarsManager1.Tools("Minus").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Plus").SharedProps.Enabled = False
            Else
                Me.UltraToolbarsManager1.Tools("Minus").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Plus").SharedProps.Enabled = True

            End If

            If iCount = 0 Then


                Me.UltraToolbarsManager1.Tools("CboImage").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = False


                Me.UltraToolbarsManager1.Tools("Minus").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Plus").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Stretch").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Size25").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Size50").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Size100").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Size125").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Size150").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Size200").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Size300").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("SizeOptimal").SharedProps.Enabled = False

                Me.UltraToolbarsManager1.Tools("Vpred").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Vzad").SharedProps.Enabled = False

                Me.BtnDalsi.Enabled = False
                Me.BtnZpet.Enabled = False
                Me.BtnOptimal.Enabled = False
                Me.BtnDelete.Enabled = False

            ElseIf iCount = 1 Then
                ' A single picture has nowhere to step to, so the combo and both step tools stay
                ' off while zoom and delete are on.
                Me.UltraToolbarsManager1.Tools("CboImage").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True


                Me.UltraToolbarsManager1.Tools("Stretch").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size25").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size50").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size100").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size125").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size150").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size200").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size300").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("SizeOptimal").SharedProps.Enabled = True

                Me.UltraToolbarsManager1.Tools("Vpred").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Vzad").SharedProps.Enabled = False

                Me.BtnDalsi.Enabled = False
                Me.BtnZpet.Enabled = False
                Me.BtnOptimal.Enabled = True
                Me.BtnDelete.Enabled = True


            ElseIf iCount > 1 Then

                Me.UltraToolbarsManager1.Tools("CboImage").SharedProps.Enabled = False
                Me.UltraToolbarsManager1.Tools("Delete").SharedProps.Enabled = True

                Me.UltraToolbarsManager1.Tools("Stretch").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size25").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size50").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size100").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size125").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size150").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size200").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("Size300").SharedProps.Enabled = True
                Me.UltraToolbarsManager1.Tools("SizeOptimal").SharedProps.Enabled = True

                Me.UltraToolbarsManager1.Tools("CboImage").SharedProps.Enabled = True

                Me.BtnOptimal.Enabled = True
                Me.BtnDelete.Enabled = True


                ' The backward step is off on the first entry and the forward step on the last.
                ' With 3 items and index 2 selected, 2 equals 3 - 1, so Vpred and BtnDalsi are
                ' disabled.
                If CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex = 0 Then
                    Me.UltraToolbarsManager1.Tools("Vzad").SharedProps.Enabled = False
                    Me.BtnZpet.Enabled = False
                Else
                    Me.UltraToolbarsManager1.Tools("Vzad").SharedProps.Enabled = True
                    Me.BtnZpet.Enabled = True
                End If

                If CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex = CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).ValueList.ValueListItems.Count - 1 Then
                    Me.UltraToolbarsManager1.Tools("Vpred").SharedProps.Enabled = False
                    Me.BtnDalsi.Enabled = False
                Else
                    Me.UltraToolbarsManager1.Tools("Vpred").SharedProps.Enabled = True
                    Me.BtnDalsi.Enabled = True
                End If

            End If

            If iCount > 0 Then

                ' Shows a 1-based position, so SelectedIndex 2 of 5 items reads "3 z 5".
                CType(Me.UltraToolbarsManager1.Tools("LblInfo"), Infragistics.Win.UltraWinToolbars.LabelTool).SharedProps.Caption = CStr(CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex + 1) & " z " & CStr(CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).ValueList.ValueListItems.Count)

            Else
                CType(Me.UltraToolbarsManager1.Tools("LblInfo"), Infragistics.Win.UltraWinToolbars.LabelTool).SharedProps.Caption = ""

            End If

        Catch ex As Exception
            ' Any failure while setting the tools is reported with a fixed label and the error
            ' text.
            MsgBox("SetTlacitka : " & Err.Description)

        End Try

    End Sub

    ''' <summary>
    ''' Lays pc_Picture out inside pn_Image. On each axis, a picture that fits is centred and its
    ''' scroll bar hidden; a larger one is pinned to 0 and scrolled instead. Besides running on
    ''' panel resize, the zoom methods call it directly so the layout follows the new picture size.
    ''' </summary>
    Private Sub pn_Image_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pn_Image.Resize

        '*************************** Horizontální zarovnání *********************************

        'Zarovnávání vodorovnému posuvníku a zarovnávání pozice obrázku podle aktuální velikosti
        Try

            If Me.pc_Picture.Width <= Me.pn_Image.Width Then
                ' The VB "/" operator gives Doubles here and the result is rounded on assignment.
                ' A 601 wide panel and a 400 wide picture give 300.5 - 200 = 100.5, which is
                ' stored as 100.
                Me.pc_Picture.Left = Me.pn_Image.Width / 2 - Me.pc_Picture.Width / 2
                Me.PanelScrollHorizontal.Visible = False
            Else
                Me.pc_Picture.Left = 0
                Me.PanelScrollHorizontal.Visible = True
                ' The reachable scroll range equals the overflow. For example, picture 800 and
                ' panel 602 give values 0..198, and the scroll handler maps them to Left 0..-198.
                Me.SB_Horiz.LargeChange = Me.pn_Image.Width
                Me.SB_Horiz.Maximum = (Me.pc_Picture.Width - Me.pn_Image.Width) + Me.pn_Image.Width - 1
                Me.SB_Horiz.SmallChange = 1
            End If
        Catch
        End Try


        '************************** Vertikální zarovnání ************************************** 'Zarovnavani svislém posuvníku a zarovnávání pozice obrázku podle aktuální velikosti

        Try

            If Me.pc_Picture.Height <= Me.pn_Image.Height Then
                ' Same centring vertically: a 500 high panel and a 300 high picture give Top 250 -
                ' 150 = 100.
                Me.pc_Picture.Top = (Me.pn_Image.Height) / 2 - Me.pc_Picture.Height / 2
                Me.SB_Vert.Visible = False
                Me.pnRoh.Visible = False
            Else
                Me.pc_Picture.Top = 0
                Me.SB_Vert.Visible = True
                ' pnRoh is shown and hidden together with the vertical bar.
                Me.pnRoh.Visible = True
                Me.SB_Vert.LargeChange = Me.pn_Image.Height
                ' For example, a picture 900 high in a 500 high panel gives Maximum 899 and
                ' LargeChange 500, so the values run from 0 to 400.
                Me.SB_Vert.Maximum = (Me.pc_Picture.Height - Me.pn_Image.Height) + Me.pn_Image.Height - 1
                Me.SB_Vert.SmallChange = 1
            End If
        Catch
        End Try

    End Sub


    Private Sub SB_Vert_Scroll(ByVal sender As System.Object, _
                              ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SB_Vert.Scroll

        Try
            ' Negating the bar value moves the picture up inside the panel. Value 0 shows its top
            ' edge and the largest reachable value shows its bottom edge.
            Me.pc_Picture.Top = e.NewValue * -1

        Catch
        End Try

    End Sub

    Private Sub SB_Horiz_Scroll(ByVal sender As System.Object, _
                                ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SB_Horiz.Scroll


        Try

            ' Same mapping horizontally: value 150 puts the picture's left edge at -150.
            Me.pc_Picture.Left = e.NewValue * -1

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Grows the box by 20 percent and lets StretchImage scale the bitmap into it. Zoom_Minus is
    ''' not its exact inverse: 500 grows to 600 and shrinks back to 480.
    ''' </summary>
    Public Sub Zoom_Plus()
        Try
            Me.pc_Picture.SizeMode = PictureBoxSizeMode.StretchImage
            Me.pc_Picture.Width = Me.pc_Picture.Width * 1.2
            Me.pc_Picture.Height = Me.pc_Picture.Height * 1.2
            Me.pn_Image_Resize(New Object, New EventArgs)

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Shrinks by 20 percent, with the product rounded on assignment, so 501 becomes 400.8 and is
    ''' stored as 401.
    ''' </summary>
    Public Sub Zoom_Minus()


        Try

            Me.pc_Picture.SizeMode = PictureBoxSizeMode.StretchImage
            Me.pc_Picture.Width = Me.pc_Picture.Width * 0.8
            Me.pc_Picture.Height = Me.pc_Picture.Height * 0.8
            Me.pn_Image_Resize(New Object, New EventArgs)

        Catch
        End Try


    End Sub

    ''' <summary>
    ''' Undocks and switches to AutoSize, so the box takes the image's own pixel size. The Size100
    ''' tool uses this rather than Zoom(100), which would give the fitted size instead.
    ''' </summary>
    Public Sub Zoom_Original()

        Try
            Me.pc_Picture.Dock = DockStyle.None
            Me.pc_Picture.SizeMode = PictureBoxSizeMode.AutoSize
            Me.pn_Image_Resize(New Object, New EventArgs)

            Me.Set_Tlacitka()

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Undocks, stretches and sizes the box to what Images.ImagesFunctions.GetOptimalImageSize
    ''' returns for the image size and the panel size, then redoes the layout. With no image in
    ''' pc_Picture, the Size access throws and the catch skips the layout and the tool refresh.
    ''' </summary>
    Public Sub ZoomOptimal()

        Try
            Me.pc_Picture.Dock = DockStyle.None
            Me.pc_Picture.SizeMode = PictureBoxSizeMode.StretchImage
            Me.pc_Picture.Size = Images.ImagesFunctions.GetOptimalImageSize(Me.pc_Picture.Image.Size, Me.pn_Image.Size)
            Me.pn_Image_Resize(New Object, New EventArgs)

            Me.Set_Tlacitka()

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Toggles between filling the panel and natural size. In fill mode the dock sizes and places
    ''' the box, so the resize handler is needed only when returning to AutoSize.
    ''' </summary>
    Public Sub Zoom_Stretch()

        Try
            If Me.pc_Picture.Dock <> DockStyle.Fill Then

                Me.pc_Picture.SizeMode = PictureBoxSizeMode.StretchImage
                Me.pc_Picture.Dock = DockStyle.Fill


            Else
                Me.pc_Picture.SizeMode = PictureBoxSizeMode.AutoSize
                Me.pc_Picture.Dock = DockStyle.None
                Me.pn_Image_Resize(New Object, New EventArgs)

            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Scales from the size recorded after the last load, not from the box's current size, so
    ''' repeated calls do not compound: Zoom(150) on 400 by 300 gives 600 by 450 every time. Dock is
    ''' left as it is.
    ''' </summary>
    Public Sub Zoom(ByVal Percent As Integer)

        Try

            Me.pc_Picture.SizeMode = PictureBoxSizeMode.StretchImage
            Me.pc_Picture.Width = Me.OriginalSize_Width / 100 * Percent
            Me.pc_Picture.Height = Me.OriginalSize_Height / 100 * Percent
            Me.pn_Image_Resize(New Object, New EventArgs)
        Catch
        End Try

    End Sub


    ''' <summary>
    ''' These handlers pair each action with a tool refresh, except the percentage ones further
    ''' down, which call Zoom only.
    ''' </summary>
    Private Sub mn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Add()
        Me.Set_Tlacitka()
    End Sub

    Private Sub mn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Delete()
        Me.Set_Tlacitka()


    End Sub

    Private Sub mn_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mn_SetOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Steps the ValueList's own selected index, and the empty catch ignores any exception from the
    ''' step.
    ''' </summary>
    Private Sub mn_Prev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).ValueList.SelectedIndex -= 1
        Catch
        End Try
    End Sub

    Private Sub mn_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).ValueList.SelectedIndex += 1
        Catch
        End Try

    End Sub

    Private Sub mn_Zoom_Orig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Zoom_Original()
        Me.Set_Tlacitka()
    End Sub

    Private Sub mn_Zoom_Minus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Zoom_Minus()
        Me.Set_Tlacitka()
    End Sub

    Private Sub mn_Zoom_Plus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Zoom_Plus()
        Me.Set_Tlacitka()
    End Sub

    Private Sub mn_Stretch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Zoom_Stretch()
        Me.Set_Tlacitka()
    End Sub

    Private Sub mn_Zoom_25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Zoom(25)
    End Sub

    Private Sub mn_Zoom_50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Zoom(50)
    End Sub

    Private Sub mn_Zoom_75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Zoom(75)
    End Sub

    Private Sub mn_Zoom_150_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Zoom(150)
    End Sub

    Private Sub mn_Zoom_200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Zoom(200)
    End Sub

    ''' <summary>
    ''' Routes toolbar clicks by tool key. Vzad and Vpred only move the combo selection; the picture
    ''' for the new entry is loaded through ToolValueChanged. Clicks on CboImage and LblInfo do
    ''' nothing here.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            Select Case e.Tool.Key

                Case "Add"
                    Me.Add()
                    Me.Set_Tlacitka()


                Case "Delete"
                    Me.Delete()
                    Me.Set_Tlacitka()

                Case "CboImage"

                Case "Vzad"

                    CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex -= 1


                Case "Vpred"

                    CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex += 1


                Case "LblInfo"

                Case "Minus"
                    Me.Zoom_Minus()
                    Me.Set_Tlacitka()

                Case "Plus"
                    Me.Zoom_Plus()
                    Me.Set_Tlacitka()


                Case "Stretch"
                    Me.Zoom_Stretch()
                    Me.Set_Tlacitka()

                Case "SizeOptimal"
                    Me.ZoomOptimal()
                    Me.Set_Tlacitka()

                Case "Size25"
                    Me.Zoom(25)
                    Me.Set_Tlacitka()

                Case "Size50"
                    Me.Zoom(50)
                    Me.Set_Tlacitka()

                Case "Size100"
                    Me.Zoom_Original()
                    Me.Set_Tlacitka()

                Case "Size125"
                    Me.Zoom(125)
                    Me.Set_Tlacitka()


                Case "Size150"
                    Me.Zoom(150)
                    Me.Set_Tlacitka()

                Case "Size200"
                    Me.Zoom(200)
                    Me.Set_Tlacitka()

                Case "Size300"
                    Me.Zoom(300)
                    Me.Set_Tlacitka()

            End Select

        Catch
        End Try

        ' Runs after every click, whatever the key, so the tools also reflect a load that the
        ' click may have just started.
        Me.Set_Tlacitka()

    End Sub

#End Region

#Region "BackGroundWorker"

    ''' <summary>
    ''' The single worker for picture loads. Set_Tlacitka reads its IsBusy to lock the controls
    ''' while a load runs.
    ''' </summary>
    Dim WithEvents eh As New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Runs off the UI thread and only fetches the picture for the id passed as the argument,
    ''' leaving all control access to RunWorkerCompleted. An exception thrown here reaches
    ''' RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub eh_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles eh.DoWork

        Dim img As Image

        img = Images.BinaryImagesProducts.GetImage(CInt(e.Argument))

        e.Result = img

    End Sub

    Private Sub eh_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles eh.ProgressChanged
    End Sub

    ''' <summary>
    ''' Swaps the shown image and disposes the one it replaces, unless the same instance is set
    ''' again. This way each loaded bitmap is released when the next one arrives.
    ''' </summary>
    Private Sub SetPicture(ByVal img As Image)
        Dim old As Image = Me.pc_Picture.Image
        Me.pc_Picture.Image = img
        If old IsNot Nothing AndAlso old IsNot img Then old.Dispose()
    End Sub

    Private Sub eh_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles eh.RunWorkerCompleted

        ' When no image comes back or the load fails, the placeholder is shown at its natural size.
        ' OriginalSize_Width and OriginalSize_Height keep the previous picture's values.
        If e.Error IsNot Nothing OrElse e.Result Is Nothing Then
            Me.SetPicture(My.Resources.noimage)
            Me.Zoom_Original()
        Else
            Me.SetPicture(CType(e.Result, Image))
            Me.Set_Tlacitka()
            Me.ZoomOptimal()
            Me.pn_Image_Resize(New Object, New EventArgs)
            ' The picture is fitted to the panel first and only then measured, so both
            ' OriginalSize fields hold the fitted size that Zoom percentages refer to.
            Me.OriginalSize_Height = Me.pc_Picture.Height
            Me.OriginalSize_Width = Me.pc_Picture.Width
        End If

        ' Runs after both branches, once the worker has finished, so the tools disabled by the
        ' busy branch are set again from the new state.
        Me.Set_Tlacitka()

    End Sub

    ''' <summary>
    ''' Starts a load whenever any tool's value changes, without checking which tool; the id sent to
    ''' the worker is always CboImage's Value. The load indicator is shown at natural size until the
    ''' worker finishes.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolValueChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolEventArgs) Handles UltraToolbarsManager1.ToolValueChanged

        Try
            Me.SetPicture(My.Resources.load_indicator_orange)
            Me.Zoom_Original()

            ' RunWorkerAsync throws if eh is still busy, and that exception is reported through
            ' the catch below like any other error.
            Me.eh.RunWorkerAsync(CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).Value)

        Catch ex As Exception

            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try


    End Sub

#End Region

    ''' <summary>
    ''' No explicit refresh is needed here, since Add reloads through Nacist, which ends with
    ''' Set_Tlacitka.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Me.Add()

    End Sub

    ''' <summary>
    ''' When the delete is confirmed, the reload inside Delete already refreshes the tools.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Me.Delete()
    End Sub

    Private Sub BtnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZpet.Click
        ' Moves the selection back one entry. Set_Tlacitka keeps BtnZpet off on the first entry
        ' and BtnDalsi off on the last.
        CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex -= 1
        Me.Set_Tlacitka()

    End Sub

    Private Sub BtnDalsi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDalsi.Click
        CType(Me.UltraToolbarsManager1.Tools("CboImage"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex += 1
        Me.Set_Tlacitka()

    End Sub

    Private Sub BtnOptimal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOptimal.Click
        Me.ZoomOptimal()
        Me.Set_Tlacitka()
    End Sub
End Class
