<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlChart
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim GradientEffect1 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("tools")
        Dim SwapCols As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SwapCols")
        Dim ChartType1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("ChartType")
        Dim Tisk As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tisk")
        Dim ShowData As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ShowData")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim Aktualizovat As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim AutoRefresh1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("AutoRefresh")
        Dim Aktualizovat1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim SwapCols1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SwapCols")
        Dim Tisk1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tisk")
        Dim ShowData1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ShowData")
        Dim ChartType2 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("ChartType")
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim AutoRefresh2 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("AutoRefresh")
        Dim ValueList2 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.chLastMonth = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me._Panel1_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel1_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel1_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel1_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.lblText = New Infragistics.Win.Misc.UltraLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.chLastMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraPanel1.ClientArea.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel1_Fill_Panel.ClientArea.SuspendLayout()
        Me.Panel1_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'chLastMonth
        '
        Me.chLastMonth.ChartType = CType(1, Infragistics.UltraChart.Shared.Styles.ChartType)
        Me.chLastMonth.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.chLastMonth.Axis.PE = PaintElement1
        Me.chLastMonth.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chLastMonth.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.chLastMonth.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chLastMonth.Axis.X.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chLastMonth.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chLastMonth.Axis.X.Labels.Orientation = CType(0, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chLastMonth.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chLastMonth.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chLastMonth.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.chLastMonth.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chLastMonth.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chLastMonth.Axis.X.Labels.SeriesLabels.Orientation = CType(0, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chLastMonth.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.X.LineThickness = 1
        Me.chLastMonth.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chLastMonth.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chLastMonth.Axis.X.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chLastMonth.Axis.X.MajorGridLines.Visible = True
        Me.chLastMonth.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chLastMonth.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chLastMonth.Axis.X.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chLastMonth.Axis.X.MinorGridLines.Visible = True
        Me.chLastMonth.Axis.X.TickmarkInterval = 20.0R
        Me.chLastMonth.Axis.X.TickmarkIntervalType = CType(5, Infragistics.UltraChart.Shared.Styles.AxisIntervalType)
        Me.chLastMonth.Axis.X.TickmarkStyle = CType(2, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.chLastMonth.Axis.X.Visible = True
        Me.chLastMonth.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chLastMonth.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chLastMonth.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chLastMonth.Axis.X2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chLastMonth.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chLastMonth.Axis.X2.Labels.Orientation = CType(0, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chLastMonth.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chLastMonth.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chLastMonth.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.chLastMonth.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chLastMonth.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chLastMonth.Axis.X2.Labels.SeriesLabels.Orientation = CType(0, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chLastMonth.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.X2.Labels.Visible = False
        Me.chLastMonth.Axis.X2.LineThickness = 1
        Me.chLastMonth.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chLastMonth.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chLastMonth.Axis.X2.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chLastMonth.Axis.X2.MajorGridLines.Visible = True
        Me.chLastMonth.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chLastMonth.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chLastMonth.Axis.X2.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chLastMonth.Axis.X2.MinorGridLines.Visible = False
        Me.chLastMonth.Axis.X2.TickmarkInterval = 20.0R
        Me.chLastMonth.Axis.X2.TickmarkIntervalType = CType(5, Infragistics.UltraChart.Shared.Styles.AxisIntervalType)
        Me.chLastMonth.Axis.X2.TickmarkStyle = CType(2, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.chLastMonth.Axis.X2.Visible = False
        Me.chLastMonth.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chLastMonth.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.chLastMonth.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chLastMonth.Axis.Y.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chLastMonth.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chLastMonth.Axis.Y.Labels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chLastMonth.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chLastMonth.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chLastMonth.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chLastMonth.Axis.Y.Labels.SeriesLabels.Orientation = CType(0, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chLastMonth.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.Y.LineThickness = 1
        Me.chLastMonth.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chLastMonth.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chLastMonth.Axis.Y.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chLastMonth.Axis.Y.MajorGridLines.Visible = True
        Me.chLastMonth.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chLastMonth.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chLastMonth.Axis.Y.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chLastMonth.Axis.Y.MinorGridLines.Visible = False
        Me.chLastMonth.Axis.Y.TickmarkStyle = CType(2, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.chLastMonth.Axis.Y.Visible = True
        Me.chLastMonth.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chLastMonth.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chLastMonth.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chLastMonth.Axis.Y2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chLastMonth.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chLastMonth.Axis.Y2.Labels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chLastMonth.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chLastMonth.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chLastMonth.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chLastMonth.Axis.Y2.Labels.SeriesLabels.Orientation = CType(0, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chLastMonth.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.Y2.Labels.Visible = False
        Me.chLastMonth.Axis.Y2.LineThickness = 1
        Me.chLastMonth.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chLastMonth.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chLastMonth.Axis.Y2.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chLastMonth.Axis.Y2.MajorGridLines.Visible = True
        Me.chLastMonth.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chLastMonth.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chLastMonth.Axis.Y2.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chLastMonth.Axis.Y2.MinorGridLines.Visible = False
        Me.chLastMonth.Axis.Y2.TickmarkStyle = CType(2, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.chLastMonth.Axis.Y2.Visible = False
        Me.chLastMonth.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chLastMonth.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.chLastMonth.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chLastMonth.Axis.Z.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chLastMonth.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chLastMonth.Axis.Z.Labels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chLastMonth.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chLastMonth.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chLastMonth.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chLastMonth.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chLastMonth.Axis.Z.Labels.SeriesLabels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chLastMonth.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.Z.Labels.Visible = False
        Me.chLastMonth.Axis.Z.LineThickness = 1
        Me.chLastMonth.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chLastMonth.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chLastMonth.Axis.Z.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chLastMonth.Axis.Z.MajorGridLines.Visible = True
        Me.chLastMonth.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chLastMonth.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chLastMonth.Axis.Z.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chLastMonth.Axis.Z.MinorGridLines.Visible = False
        Me.chLastMonth.Axis.Z.TickmarkStyle = CType(2, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.chLastMonth.Axis.Z.Visible = False
        Me.chLastMonth.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chLastMonth.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chLastMonth.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chLastMonth.Axis.Z2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chLastMonth.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chLastMonth.Axis.Z2.Labels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chLastMonth.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chLastMonth.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chLastMonth.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chLastMonth.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chLastMonth.Axis.Z2.Labels.SeriesLabels.Orientation = CType(0, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chLastMonth.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chLastMonth.Axis.Z2.Labels.Visible = False
        Me.chLastMonth.Axis.Z2.LineThickness = 1
        Me.chLastMonth.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chLastMonth.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chLastMonth.Axis.Z2.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chLastMonth.Axis.Z2.MajorGridLines.Visible = True
        Me.chLastMonth.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chLastMonth.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chLastMonth.Axis.Z2.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chLastMonth.Axis.Z2.MinorGridLines.Visible = False
        Me.chLastMonth.Axis.Z2.TickmarkStyle = CType(2, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.chLastMonth.Axis.Z2.Visible = False
        Me.chLastMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.chLastMonth.Border.Thickness = 0
        Me.chLastMonth.ColorModel.AlphaLevel = CType(150, Byte)
        Me.chLastMonth.ColorModel.ColorBegin = System.Drawing.Color.Crimson
        Me.chLastMonth.ColorModel.ColorEnd = System.Drawing.Color.Lime
        Me.chLastMonth.ColorModel.ModelStyle = CType(1, Infragistics.UltraChart.Shared.Styles.ColorModels)
        Me.chLastMonth.ColorModel.Scaling = CType(1, Infragistics.UltraChart.Shared.Styles.ColorScaling)
        Me.chLastMonth.Data.ZeroAligned = True
        Me.chLastMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chLastMonth.Effects.Effects.Add(GradientEffect1)
        Me.chLastMonth.EmptyChartText = "No data..."
        Me.chLastMonth.Legend.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.chLastMonth.Legend.BorderColor = System.Drawing.Color.LightGray
        Me.chLastMonth.Legend.BorderStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chLastMonth.Legend.SpanPercentage = 20
        Me.chLastMonth.Legend.Visible = True
        Me.chLastMonth.Location = New System.Drawing.Point(0, 0)
        Me.chLastMonth.Name = "chLastMonth"
        Me.chLastMonth.Size = New System.Drawing.Size(817, 389)
        Me.chLastMonth.TabIndex = 1
        Me.chLastMonth.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.chLastMonth.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.UltraPanel1.ClientArea
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.TextRenderingMode = CType(1, Infragistics.Win.TextRenderingMode)
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        Tisk.InstanceProps.IsFirstInGroup = True
        ShowData.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {SwapCols, ChartType1, Tisk, ShowData, LabelTool1, Aktualizovat, AutoRefresh1})
        UltraToolbar1.Text = "tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = CType(1, Infragistics.Win.UltraWinToolbars.GrabHandleStyle)
        Appearance10.Image = My.Resources.Resources.Refresh_16
        Aktualizovat1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance10
        Aktualizovat1.SharedPropsInternal.Caption = "Aktualizovat"
        Aktualizovat1.SharedPropsInternal.DisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        Appearance11.Image = My.Resources.Resources.Zobrazit_16
        SwapCols1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance11
        SwapCols1.SharedPropsInternal.Caption = "Zaměnit sloupce"
        SwapCols1.SharedPropsInternal.DisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        Appearance7.Image = My.Resources.Resources.Printer_16
        Tisk1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        Tisk1.SharedPropsInternal.Caption = "Tisk"
        Tisk1.SharedPropsInternal.DisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        Appearance8.Image = My.Resources.Resources.Save_Move_Up
        ShowData1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ShowData1.SharedPropsInternal.Caption = "Zobrazit data"
        ShowData1.SharedPropsInternal.DisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        ChartType2.SharedPropsInternal.Caption = "Zobrazení"
        ChartType2.SharedPropsInternal.Width = 150
        ChartType2.ValueList = ValueList1
        LabelTool2.SharedPropsInternal.Spring = True
        AutoRefresh2.SharedPropsInternal.Caption = "Auto refresh"
        AutoRefresh2.SharedPropsInternal.DisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        AutoRefresh2.SharedPropsInternal.Width = 60
        AutoRefresh2.ValueList = ValueList2
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Aktualizovat1, SwapCols1, Tisk1, ShowData1, ChartType2, LabelTool2, AutoRefresh2})
        '
        'UltraPanel1
        '
        Appearance12.BorderColor = System.Drawing.Color.DarkGray
        Me.UltraPanel1.Appearance = Appearance12
        Me.UltraPanel1.BorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        '
        'UltraPanel1.ClientArea
        '
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Panel1)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.lblText)
        Me.UltraPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPanel1.Location = New System.Drawing.Point(10, 10)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(821, 439)
        Me.UltraPanel1.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel1_Fill_Panel)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Left)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Right)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Top)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Bottom)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(817, 416)
        Me.Panel1.TabIndex = 5
        '
        'Panel1_Fill_Panel
        '
        '
        'Panel1_Fill_Panel.ClientArea
        '
        Me.Panel1_Fill_Panel.ClientArea.Controls.Add(Me.chLastMonth)
        Me.Panel1_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1_Fill_Panel.Location = New System.Drawing.Point(0, 27)
        Me.Panel1_Fill_Panel.Name = "Panel1_Fill_Panel"
        Me.Panel1_Fill_Panel.Size = New System.Drawing.Size(817, 389)
        Me.Panel1_Fill_Panel.TabIndex = 0
        '
        '_Panel1_Toolbars_Dock_Area_Left
        '
        Me._Panel1_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel1_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 27)
        Me._Panel1_Toolbars_Dock_Area_Left.Name = "_Panel1_Toolbars_Dock_Area_Left"
        Me._Panel1_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 389)
        Me._Panel1_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel1_Toolbars_Dock_Area_Right
        '
        Me._Panel1_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel1_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(817, 27)
        Me._Panel1_Toolbars_Dock_Area_Right.Name = "_Panel1_Toolbars_Dock_Area_Right"
        Me._Panel1_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 389)
        Me._Panel1_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel1_Toolbars_Dock_Area_Top
        '
        Me._Panel1_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel1_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel1_Toolbars_Dock_Area_Top.Name = "_Panel1_Toolbars_Dock_Area_Top"
        Me._Panel1_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(817, 27)
        Me._Panel1_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel1_Toolbars_Dock_Area_Bottom
        '
        Me._Panel1_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel1_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 416)
        Me._Panel1_Toolbars_Dock_Area_Bottom.Name = "_Panel1_Toolbars_Dock_Area_Bottom"
        Me._Panel1_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(817, 0)
        Me._Panel1_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'lblText
        '
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance13.BackColor2 = System.Drawing.Color.LightGray
        Appearance13.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblText.Appearance = Appearance13
        Me.lblText.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblText.Location = New System.Drawing.Point(0, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(817, 19)
        Me.lblText.TabIndex = 6
        Me.lblText.Text = "Název zobrazení"
        '
        'ctlChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UltraPanel1)
        Me.Name = "ctlChart"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.Size = New System.Drawing.Size(841, 459)
        CType(Me.chLastMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraPanel1.ClientArea.ResumeLayout(False)
        Me.UltraPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.Panel1_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents chLastMonth As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel1_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents lblText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
