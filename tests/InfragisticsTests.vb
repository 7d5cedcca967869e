' Tests of the Infragistics stand-in (stubs/Infragistics): editors, toolbars, tree.
Imports System.Drawing
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports Xunit

Namespace Tests

    ''' <summary>
    ''' Each test builds a control, drives it through its WinForms base class (selection, window
    ''' messages, clicks, drawing) and then checks what the Infragistics-style members report:
    ''' values, raised events, keys and drawn pixels.
    ''' </summary>
    Public Class InfragisticsTests

        ''' <summary>A form with the control, shown so that WinForms creates the handles.</summary>
        Private Shared Function ShowOn(ByVal c As Control) As Form
            ' The caller owns the returned form and must close it; every test here does this in a
            ' Finally block.
            Dim f As New Form()
            f.ShowInTaskbar = False
            ' Manual placement at 0,0 keeps the form at a fixed spot instead of one the window
            ' manager picks.
            f.StartPosition = FormStartPosition.Manual
            f.Location = New Point(0, 0)
            ' The control is added before Show, so its handle is created together with the form's.
            f.Controls.Add(c)
            f.Show()
            ' Processes the creation, layout and paint messages that Show queued, so the test
            ' starts from a settled control.
            Application.DoEvents()
            Return f
        End Function

        <Fact>
        Public Sub ComboItemChosenByUserComesBackAsDataValueAndRaisesValueChanged()
            Dim cbo As New UltraComboEditor()
            cbo.DropDownStyle = DropDownStyle.DropDownList
            ' Items.Add takes the data value first and the display text second; the items are
            ' listed in the order they are added, so 10 is at index 0 and 20 at index 1.
            cbo.Items.Add(10, "Deset")
            Dim twenty As ValueListItem = cbo.Items.Add(20, "Dvacet")
            Dim f As Form = ShowOn(cbo)
            Try
                Dim changes As Integer = 0
                ' Counts ValueChanged raises; the single selection below must raise it exactly
                ' once.
                AddHandler cbo.ValueChanged, Sub(s, e) changes += 1
                ' The user picks the second line of the list (the WinForms combo's own selection).
                DirectCast(cbo, ComboBox).SelectedIndex = 1
                ' Assert.Same, not Equal: the index set on the base ComboBox must map back to the
                ' very item instance that Items.Add returned.
                Assert.Same(twenty, cbo.SelectedItem)
                Assert.Equal(20, cbo.SelectedItem.DataValue)
                Assert.Equal("Dvacet", cbo.Text)
                ' Value is the item's data value (20), not its display text.
                Assert.Equal(20, cbo.Value)
                Assert.Equal(1, changes)
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub ComboValueWithoutMatchingItemSelectsNothing()
            Dim cbo As New UltraComboEditor()
            cbo.DropDownStyle = DropDownStyle.DropDownList
            cbo.Items.Add(1, "Jedna")
            cbo.Value = 1
            Assert.Equal(0, cbo.SelectedIndex)
            ' 99 matches no item's data value, so the selection is dropped and Value reads back
            ' Nothing instead of keeping 99.
            cbo.Value = 99
            Assert.Equal(-1, cbo.SelectedIndex)
            Assert.Null(cbo.SelectedItem)
            Assert.Null(cbo.Value)
        End Sub

        <Fact>
        Public Sub ComboIndexZeroOnEmptyListSelectsNothing()
            ' 003's Struktura.GetList_Podskupiny sets index 0 also when a group has no subgroups.
            Dim cbo As New UltraComboEditor()
            cbo.DropDownStyle = DropDownStyle.DropDownList
            ' The list is empty, so index 0 does not exist; the test expects the setter to leave
            ' nothing selected rather than fail.
            cbo.SelectedIndex = 0
            Assert.Equal(-1, cbo.SelectedIndex)
            Assert.Null(cbo.SelectedItem)
        End Sub

        <Fact>
        Public Sub DateEditorTextFollowsTheDateMaskAndRoundTrips()
            ' PS_Sidlo: FormatString "dd.mm.yyyy" (mm is the month in a mask), Text saved and set back.
            Dim culture = Threading.Thread.CurrentThread.CurrentCulture
            ' The culture is switched so that dates are parsed and formatted as day.month.year;
            ' the previous culture is put back in Finally so later tests on this thread are
            ' unaffected.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("cs-CZ")
            Try
                Dim dte As New UltraDateTimeEditor()
                dte.FormatString = "dd.mm.yyyy"
                dte.Value = New Date(2026, 5, 15, 14, 51, 0)
                ' Only the date part reaches Text; 14:51 is dropped, and the 51 minutes do not
                ' show up where "mm" stands.
                Assert.Equal("15.05.2026", dte.Text)
                dte.Text = "01.02.2026"
                ' "01.02.2026" is read as day 1, month 2, which gives 1 February, with no time
                ' part.
                Assert.Equal(New Date(2026, 2, 1), dte.Value)
                ' An empty text clears the value to Nothing rather than keeping the last date.
                dte.Text = ""
                Assert.Null(dte.Value)
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = culture
            End Try
        End Sub

        ''' <summary>Types the text into the control as the keyboard does: one WM_CHAR each, through the control's window.</summary>
        Friend Shared Sub TypeInto(ByVal c As Control, ByVal text As String)
            For Each ch As Char In text
                ' &H102 is WM_CHAR, and wParam carries the character code; reading c.Handle forces
                ' the handle to exist before the message is built.
                Dim m As Message = Message.Create(c.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)
                ' OnMessage hands the message straight to the control's window procedure chain,
                ' synchronously, instead of posting it to the queue.
                c.WindowTarget.OnMessage(m)
            Next
            ' Lets anything the typed characters queued (text or value updates) run before the
            ' caller asserts.
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub NumberTypedIntoTheNumericEditorIsItsValue()
            ' addFreeItem "Plánovaný pracovní čas": the form sets 0, the user goes into the box and types 6.
            Dim nm As New UltraNumericEditor()
            ' The form's first control is a plain TextBox, so there is something else to hold
            ' focus; the editor is added after it.
            Dim f As Form = ShowOn(New TextBox())
            f.Controls.Add(nm)
            Try
                nm.Value = 0
                nm.Focus()
                ' The typed characters go to the TextBox inside the numeric editor, which is the
                ' one that gets the keyboard.
                TypeInto(nm.Controls.OfType(Of TextBox)().First(), "6")
                ' After the preset 0, the typed "6" must give the value 6, so the digit does not
                ' end up appended to the 0 as 60.
                Assert.Equal(6, CInt(nm.Value))
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub DateTypedIntoTheDateEditorIsKeptWhenTheBoxIsLeft()
            Dim dte As New UltraDateTimeEditor()
            Dim f As Form = ShowOn(New TextBox())
            f.Controls.Add(dte)
            Try
                dte.Value = New Date(2026, 1, 5)
                dte.Focus()
                ' ToShortDateString uses the same thread culture the editor parses with, so the
                ' typed text is a valid date for it.
                TypeInto(dte, New Date(2026, 12, 20).ToShortDateString())
                ' The arguments are forward, tab stops only, nested and wrap; wrap lets focus come
                ' back round to the TextBox, so the editor is left and the typed date is
                ' committed.
                f.SelectNextControl(dte, True, True, True, True)
                Assert.False(dte.Focused)
                Assert.Equal(New Date(2026, 12, 20), dte.DateTime)
            Finally
                f.Close()
            End Try
        End Sub

        ''' <summary>Dark pixels (text) of a control's picture inside the rectangle.</summary>
        Private Shared Function DarkPixels(ByVal c As Control, ByVal area As Rectangle) As Integer
            Using bmp As New Bitmap(c.Width, c.Height)
                ' The whole control is drawn into a bitmap of its own size; the area passed in
                ' must lie inside Width × Height, or GetPixel throws.
                c.DrawToBitmap(bmp, New Rectangle(Point.Empty, c.Size))
                Dim dark As Integer = 0
                ' Right and Bottom are exclusive, hence the -1; a pixel counts as dark only when
                ' all three channels are below 100.
                For y As Integer = area.Top To area.Bottom - 1
                    For x As Integer = area.Left To area.Right - 1
                        Dim px As Color = bmp.GetPixel(x, y)
                        If px.R < 100 AndAlso px.G < 100 AndAlso px.B < 100 Then dark += 1
                    Next
                Next
                Return dark
            End Using
        End Function

        ''' <summary>005 addFreeItem "Zahájit kdy": the appearance gives the box 14 pt, and F4 drops down a calendar
        ''' that draws its day rows (between the weekday names and "Today").</summary>
        <Fact>
        Public Sub DateEditorAtFourteenPointDropsDownACalendarThatDrawsItsDays()
            Dim dte As New UltraDateTimeEditor()
            dte.Appearance.FontData.SizeInPoints = 14
            Dim f As Form = ShowOn(dte)
            Try
                dte.Focus()
                ' &H100 is WM_KEYDOWN with F4 as the key code, sent directly to the editor to open
                ' its drop-down.
                dte.WindowTarget.OnMessage(Message.Create(dte.Handle, &H100, New IntPtr(Keys.F4), IntPtr.Zero))
                ' Reads the non-public instance field month_calendar of DateTimePicker by
                ' reflection; if no such field exists, GetField returns Nothing and GetValue
                ' throws.
                Dim mc As MonthCalendar = CType(GetType(DateTimePicker).GetField("month_calendar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dte), MonthCalendar)
                Assert.True(mc.Visible)
                ' The band runs from a third to three quarters of the calendar's height (for a
                ' height of 180, rows 60 to 134), and at least 200 dark pixels must fall in it.
                Assert.InRange(DarkPixels(mc, Rectangle.FromLTRB(0, mc.Height \ 3, mc.Width, mc.Height * 3 \ 4)), 200, Integer.MaxValue)
            Finally
                f.Close()
            End Try
        End Sub

        ''' <summary>005 frmConfirmEmailInfo: the 25×22 "+" button in Tahoma 10 pt bold draws its caption.</summary>
        <Fact>
        Public Sub SmallBoldButtonDrawsItsCaption()
            Dim b As New Infragistics.Win.Misc.UltraButton() With {.Size = New Size(25, 22), .Text = "+"}
            b.Appearance.FontData.BoldAsString = "True"
            b.Appearance.FontData.Name = "Tahoma"
            b.Appearance.FontData.SizeInPoints = 10
            Dim f As Form = ShowOn(b)
            Try
                ' The rectangle covers x 4–20 and y 4–17 inside the 25×22 button, so a 4-pixel
                ' border is left out; 10 or more dark pixels there mean the "+" was drawn.
                Assert.InRange(DarkPixels(b, New Rectangle(4, 4, 17, 14)), 10, Integer.MaxValue)
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub CalendarComboClearsToDBNullByDefault()
            Dim cal As New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
            Assert.True(cal.AllowNull)
            cal.Value = Nothing
            ' Assert.Same works because DBNull.Value is a single shared instance; Nothing assigned
            ' with AllowNull on reads back as DBNull.
            Assert.Same(DBNull.Value, cal.Value)
            cal.Value = New Date(2026, 3, 1)
            Assert.Equal(New Date(2026, 3, 1), cal.Value)
        End Sub

        <Fact>
        Public Sub EditorButtonClickReachesHandlerWithItsKey()
            Dim txt As New UltraTextEditor()
            Dim btn As New EditorButton("Find")
            btn.Text = "..."
            txt.ButtonsRight.Add(btn)
            Dim f As Form = ShowOn(txt)
            Try
                Dim keys As New List(Of String)
                ' The handler checks that the sender is the editor itself and records the key of
                ' the clicked button.
                AddHandler txt.EditorButtonClick, Sub(s, e)
                                                      Assert.Same(txt, s)
                                                      keys.Add(e.Button.Key)
                                                  End Sub
                ' The button is a real child button of the editor: click it.
                Assert.Same(txt, btn.Control.Parent)
                ' Clicks the real child Button; the key recorded in the handler shows that the
                ' click was routed back to the EditorButton.
                btn.Control.PerformClick()
                Assert.Equal(New String() {"Find"}, keys.ToArray())
                ' A disabled button does not reach the handler.
                txt.ButtonsRight("Find").Enabled = False
                btn.PerformClick()
                ' The list still holds only the first "Find", so the disabled button's click was
                ' not delivered.
                Assert.Single(keys)
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub ToolClickHandlerGetsClickedToolKey()
            Dim host As New UserControl() With {.Size = New Size(400, 300)}
            Dim mgr As New UltraToolbarsManager()
            ' BeginInit/EndInit bracket the setup the way designer code does; the toolbar tools
            ' are linked to the root tools only once both collections are filled.
            CType(mgr, System.ComponentModel.ISupportInitialize).BeginInit()
            mgr.DockWithinContainer = host
            Dim bar As New UltraToolbar("main")
            ' The tools on the bar are instances that carry only keys; their captions come from
            ' the root tools in mgr.Tools with the same key.
            bar.NonInheritedTools.AddRange(New ToolBase() {New ButtonTool("Save"), New ButtonTool("Delete")})
            mgr.Toolbars.AddRange(New UltraToolbar() {bar})
            Dim saveRoot As New ButtonTool("Save")
            saveRoot.SharedPropsInternal.Caption = "Uložit"
            Dim deleteRoot As New ButtonTool("Delete")
            deleteRoot.SharedPropsInternal.Caption = "Smazat"
            mgr.Tools.AddRange(New ToolBase() {saveRoot, deleteRoot})
            CType(mgr, System.ComponentModel.ISupportInitialize).EndInit()
            Dim f As Form = ShowOn(host)
            Try
                Dim clicked As New List(Of String)
                AddHandler mgr.ToolClick, Sub(s, e) clicked.Add(e.Tool.Key)
                Dim strip As ToolStrip = FindStrip(host)
                Assert.NotNull(strip)
                ' The strip item is found by the root tool's caption ("Smazat"); First throws if
                ' no item shows that caption, which is how the key-to-root link is checked.
                Dim deleteItem As ToolStripItem = strip.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Smazat")
                deleteItem.PerformClick()
                Assert.Equal(New String() {"Delete"}, clicked.ToArray())
                ' A tool disabled through SharedProps is disabled on the strip too.
                mgr.Tools("Delete").SharedProps.Enabled = False
                Assert.False(deleteItem.Enabled)
            Finally
                f.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Depth-first search in control order that returns the first ToolStrip found, or Nothing
        ''' when there is none.
        ''' </summary>
        Private Shared Function FindStrip(ByVal c As Control) As ToolStrip
            For Each child As Control In c.Controls
                If TypeOf child Is ToolStrip Then Return DirectCast(child, ToolStrip)
                Dim inner As ToolStrip = FindStrip(child)
                If inner IsNot Nothing Then Return inner
            Next
            Return Nothing
        End Function

        <Fact>
        Public Sub TreeNodeChosenByUserRaisesAfterSelectWithThatNode()
            Dim tree As New UltraTree()
            ' Nodes.Add takes the key first and the text second; the key "2" is read back from the
            ' event below.
            Dim root As UltraTreeNode = tree.Nodes.Add("1", "Sklad")
            Dim child As UltraTreeNode = root.Nodes.Add("2", "Regál A")
            Dim f As Form = ShowOn(tree)
            Try
                Dim chosen As New List(Of UltraTreeNode)
                AddHandler tree.AfterSelect, Sub(s, e) chosen.Add(e.NewSelections(0))
                ' The root is expanded so that its child is shown before it is selected.
                root.Expanded = True
                ' The user clicks the node: the WinForms tree selects it.
                DirectCast(tree, TreeView).SelectedNode = child
                ' One selection raises AfterSelect exactly once, with the new node as the first
                ' entry of NewSelections.
                Assert.Equal(1, chosen.Count)
                Assert.Same(child, chosen(0))
                Assert.Equal("2", chosen(0).Key)
                ' SelectedNodes reflects the base TreeView's selection: exactly the one chosen
                ' node.
                Assert.Equal(1, tree.SelectedNodes.Count)
                Assert.Same(child, tree.SelectedNodes(0))
            Finally
                f.Close()
            End Try
        End Sub

    End Class

End Namespace
