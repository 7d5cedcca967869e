' Stand-in for CrystalDecisions.Windows.Forms (Crystal Reports viewer, outside code): shows the rendered
' report (title, text objects and data rows) as read-only text.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None = 0
        GroupTree = 1
        ParameterPanel = 2
    End Enum

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly mText As New System.Windows.Forms.TextBox
        Private mSource As Object

        Public Property ActiveViewIndex As Integer = -1
        Public Property DisplayGroupTree As Boolean
        ''' <summary>
        ''' Both selection formulas are only stored and the rendered text ignores them, while
        ''' Crystal's viewer filters records by them.
        ''' </summary>
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""
        Public Property ToolPanelView As ToolPanelViewType = ToolPanelViewType.GroupTree

        Public Sub New()
            mText.Multiline = True
            mText.ReadOnly = True
            mText.ScrollBars = System.Windows.Forms.ScrollBars.Both
            mText.WordWrap = False
            mText.Dock = System.Windows.Forms.DockStyle.Fill
            mText.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9)
            Controls.Add(mText)
        End Sub

        ''' <summary>The text shown (the rendered report).</summary>
        Public ReadOnly Property DisplayedText As String
            Get
                Return mText.Text
            End Get
        End Property

        Public Property ReportSource As Object
            Get
                Return mSource
            End Get
            Set(value As Object)
                mSource = value
                RefreshReport()
            End Set
        End Property

        Public Sub RefreshReport()
            Dim rd = TryCast(mSource, ReportDocument)
            If rd Is Nothing Then
                mText.Text = ""
                Return
            End If
            mText.Text = rd.Render().ToString().Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf)
        End Sub
    End Class

End Namespace
