' Tests of the Infragistics stand-in (stubs/Infragistics): toolbar strips (a control container tool, room for the tools).
Imports System.Drawing
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinToolbars
Imports Xunit

Namespace Tests

    Public Class InfragisticsToolbarHostTests

        <Fact>
        Public Sub HostedControlTakesToolWidthAndLeavesToolsOnTheStrip()
            Dim host As New UserControl() With {.Size = New Size(600, 300)}
            ' A user control whose own preferred size is far wider than the strip (a child placed far out).
            Dim wide As New UserControl() With {.Name = "wide", .Size = New Size(75, 22)}
            wide.Controls.Add(New Button() With {.Location = New Point(1400, 400)})
            host.Controls.Add(wide)
            Dim mgr As New UltraToolbarsManager()
            CType(mgr, System.ComponentModel.ISupportInitialize).BeginInit()
            mgr.DockWithinContainer = host
            Dim bar As New UltraToolbar("main")
            Dim inBar As New ControlContainerTool("Vzhled")
            inBar.InstanceProps.Width = 75
            bar.NonInheritedTools.AddRange(New ToolBase() {inBar, New ButtonTool("Save")})
            mgr.Toolbars.AddRange(New UltraToolbar() {bar})
            Dim root As New ControlContainerTool("Vzhled")
            root.ControlName = "wide"
            Dim saveRoot As New ButtonTool("Save")
            saveRoot.SharedPropsInternal.Caption = "Uložit"
            mgr.Tools.AddRange(New ToolBase() {root, saveRoot})
            CType(mgr, System.ComponentModel.ISupportInitialize).EndInit()
            Dim f As New Form() With {.ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual, .Location = New Point(0, 0), .ClientSize = New Size(600, 300)}
            f.Controls.Add(host)
            f.Show()
            Application.DoEvents()
            Try
                Dim strip As ToolStrip = FindStrip(host)
                Assert.NotNull(strip)
                strip.PerformLayout()
                Dim hostItem As ToolStripControlHost = strip.Items.OfType(Of ToolStripControlHost)().Single()
                Dim saveItem As ToolStripItem = strip.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Uložit")
                Assert.Equal(75, hostItem.GetPreferredSize(Size.Empty).Width)
                Assert.Equal(ToolStripItemPlacement.Main, hostItem.Placement)
                Assert.Equal(ToolStripItemPlacement.Main, saveItem.Placement)
            Finally
                f.Close()
            End Try
        End Sub

        ''' <summary>005 Projekty: at the list pane's width in a 1400 px window every tool, "Aktualizovat" too, stays on the strip.</summary>
        <Fact>
        Public Sub ProjectListToolbarShowsAllToolsAtItsPaneWidth()
            Dim f As New Form() With {.ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual, .Location = New Point(0, 0), .ClientSize = New Size(1000, 500)}
            f.Controls.Add(New IxleZa.Project.ctlProjects() With {.Dock = DockStyle.Fill})
            f.Show()
            Application.DoEvents()
            Try
                Dim strip As ToolStrip = FindStrip(f.Controls(0).Controls.Find("pnProjectList", True)(0))
                strip.PerformLayout()
                Assert.InRange(strip.Width, 400, 450)
                Assert.All(strip.Items.Cast(Of ToolStripItem)(), Sub(i) Assert.Equal(ToolStripItemPlacement.Main, i.Placement))
            Finally
                f.Close()
            End Try
        End Sub

        ''' <summary>005 Moje úlohy: the priority slider on the toolbar is drawn on the strip's colour, not see-through
        ''' (under Mono a see-through slider shows the strip's first tool, a second "Upravit").</summary>
        <Fact>
        Public Sub MyTasksPrioritySliderHidesNoToolUnderIt()
            Dim f As New Form() With {.ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual, .Location = New Point(0, 0), .ClientSize = New Size(1000, 500)}
            Dim ctl As New IxleZa.Project.ctlLastEvents() With {.Dock = DockStyle.Fill}
            f.Controls.Add(ctl)
            f.Show()
            Application.DoEvents()
            Try
                Dim slider As Control = ctl.Controls.Find("tbPriority", True)(0)
                Assert.IsAssignableFrom(Of ToolStrip)(slider.Parent)
                Assert.Equal(255, CInt(slider.BackColor.A))
            Finally
                f.Close()
            End Try
        End Sub

        ''' <summary>Core's grid frame hides some tools that begin a group: their separators are not drawn, so each
        ''' separator shown stands between visible tools.</summary>
        <Fact>
        Public Sub GridFrameDrawsNoSeparatorOfAHiddenTool()
            Dim f As New Form() With {.ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual, .Location = New Point(0, 0), .ClientSize = New Size(1000, 500)}
            f.Controls.Add(New Core.AXFindBar() With {.Dock = DockStyle.Top})
            f.Show()
            Application.DoEvents()
            Try
                ' The tools as the strip shows them, left to right.
                Dim items As List(Of ToolStripItem) = FindStrip(f).Items.Cast(Of ToolStripItem)().Where(Function(i) i.Available).OrderBy(Function(i) i.Bounds.Left).ToList()
                Assert.Contains(items, Function(i) TypeOf i Is ToolStripSeparator)
                For i As Integer = 0 To items.Count - 1
                    If TypeOf items(i) Is ToolStripSeparator Then Assert.False(i = 0 OrElse i = items.Count - 1 OrElse TypeOf items(i + 1) Is ToolStripSeparator, "separator " & i)
                Next
            Finally
                f.Close()
            End Try
        End Sub

        Private Shared Function FindStrip(ByVal c As Control) As ToolStrip
            For Each child As Control In c.Controls
                If TypeOf child Is ToolStrip Then Return DirectCast(child, ToolStrip)
                Dim inner As ToolStrip = FindStrip(child)
                If inner IsNot Nothing Then Return inner
            Next
            Return Nothing
        End Function

    End Class

End Namespace
