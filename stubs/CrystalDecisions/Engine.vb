' Stand-in for CrystalDecisions.CrystalReports.Engine (Crystal Reports, outside code).
' A real .rpt can't be rendered here. The stand-in reads its own plain report file (UTF-8 text):
'   CRYSTAL-STANDIN-REPORT
'   Name=<report title>
'   Table=<main table>            (several Table= lines allowed; the first is the one the data is read from)
'   Fields=<col1,col2,...>        (optional, default all columns)
'   Text.<object name>=<text>     (text objects, e.g. Text.nazev=)
'   Formula.<name>=<formula>
'   Subreport=<name>;<table>;<fields>
' Any other file (e.g. a real .rpt) loads as a report named after the file, with no tables.
' Data is read with System.Data.SqlClient from the server/database/login given by ApplyLogOnInfo, restricted
' by RecordSelectionFormula translated from Crystal syntax ({T.F} -> T.F, "x" -> 'x', in [..] -> IN (..)).
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportObject
        Public Property Name As String = ""
    End Class

    Public Class TextObject
        Inherits ReportObject
        Public Property Text As String = ""
    End Class

    Public Class ReportObjects
        Inherits List(Of ReportObject)
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ReportObject
            Get
                Dim o = Me.FirstOrDefault(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If o Is Nothing Then Throw New ArgumentException("Report object not found: " & name)
                Return o
            End Get
        End Property
    End Class

    Public Class Section
        Public Property Name As String = ""
        Public ReadOnly Property ReportObjects As New ReportObjects
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property ReportObjects As New ReportObjects
        ''' <summary>The stand-in keeps one detail section per index that holds every object.</summary>
        Public ReadOnly Property Sections(ByVal index As Integer) As Section
            Get
                ' Any index gives a new section, built on each call, that holds every report
                ' object; Crystal's sections hold only their own objects, and a bad index fails.
                Dim s As New Section With {.Name = "Section" & index}
                s.ReportObjects.AddRange(ReportObjects)
                Return s
            End Get
        End Property
    End Class

    Public Class FormulaFieldDefinition
        Public Property Name As String = ""
        Public Property Text As String = ""
    End Class

    Public Class FormulaFieldDefinitions
        Inherits List(Of FormulaFieldDefinition)
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As FormulaFieldDefinition
            Get
                Dim f = Me.FirstOrDefault(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then Throw New ArgumentException("Formula field not found: " & name)
                Return f
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions
    End Class

    Public Class Table
        Public Property Name As String = ""
        Public Property LogOnInfo As TableLogOnInfo
        Public Sub ApplyLogOnInfo(ByVal info As TableLogOnInfo)
            LogOnInfo = info
        End Sub
    End Class

    Public Class Tables
        Inherits List(Of Table)
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
        Public Property PaperSize As PaperSize = PaperSize.DefaultPaperSize
        Public Property PaperSource As PaperSource = PaperSource.Auto
    End Class

    Public Class FormatEngine
        Private ReadOnly mReport As ReportDocument
        Friend Sub New(r As ReportDocument)
            mReport = r
        End Sub
        ''' <summary>Pages of the rendered report (RowsPerPage data rows a page).</summary>
        Public Function GetLastPageNumber(ByVal ctx As ReportPageRequestContext) As Integer
            ' The page count comes from data rows, 40 to a page, and each call renders the report
            ' again, querying the database; Crystal counts pages from the formatted layout.
            Return mReport.Render().PageCount
        End Function
    End Class

    ''' <summary>What a report renders to: title, data rows per (sub)report, text objects.</summary>
    Public Class RenderedReport
        Public Property Title As String = ""
        Public ReadOnly Property Lines As New List(Of String)
        Public Property PageCount As Integer = 1
        Public Property RowCount As Integer

        Public Overrides Function ToString() As String
            Return Title & vbCrLf & String.Join(vbCrLf, Lines)
        End Function
    End Class

    Public Class ReportDocument
        Implements IDisposable

        Public Const RowsPerPage As Integer = 40

        Public Property Name As String = ""
        Public Property FileName As String = ""
        Public Property RecordSelectionFormula As String = ""
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property FormatEngine As FormatEngine
        Private mLoaded As Boolean
        Private mFields As String = "*"
        Private ReadOnly mSubreports As New List(Of ReportDocument)
        Private mParent As ReportDocument

        Public Sub New()
            FormatEngine = New FormatEngine(Me)
        End Sub

        Public ReadOnly Property IsLoaded As Boolean
            Get
                Return mLoaded
            End Get
        End Property

        Public Sub Load(ByVal filename As String)
            Load(filename, OpenReportMethod.OpenReportByDefault)
        End Sub

        ''' <summary>Reads the report file (a copy is read at once, so the file may be deleted afterwards).</summary>
        Public Sub Load(ByVal filename As String, ByVal method As OpenReportMethod)
            If Not File.Exists(filename) Then Throw New FileNotFoundException("Report file not found", filename)
            Me.FileName = filename
            Name = Path.GetFileNameWithoutExtension(filename)
            Dim bytes = File.ReadAllBytes(filename)
            Dim text = Encoding.UTF8.GetString(bytes)
            ' A file without this header still loads, as a report with no tables, while Crystal's
            ' Load throws on a file that is not a valid report.
            If text.StartsWith("CRYSTAL-STANDIN-REPORT") Then
                For Each raw In text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(1)
                    Dim eq = raw.IndexOf("="c)
                    If eq <= 0 Then Continue For
                    Dim key = raw.Substring(0, eq).Trim(), value = raw.Substring(eq + 1).Trim()
                    If key.Equals("Name", StringComparison.OrdinalIgnoreCase) Then
                        Name = value
                    ElseIf key.Equals("Table", StringComparison.OrdinalIgnoreCase) Then
                        Database.Tables.Add(New Table With {.Name = value})
                    ElseIf key.Equals("Fields", StringComparison.OrdinalIgnoreCase) Then
                        mFields = value
                    ElseIf key.StartsWith("Text.", StringComparison.OrdinalIgnoreCase) Then
                        ReportDefinition.ReportObjects.Add(New TextObject With {.Name = key.Substring(5), .Text = value})
                    ElseIf key.StartsWith("Formula.", StringComparison.OrdinalIgnoreCase) Then
                        DataDefinition.FormulaFields.Add(New FormulaFieldDefinition With {.Name = key.Substring(8), .Text = value})
                    ElseIf key.Equals("Subreport", StringComparison.OrdinalIgnoreCase) Then
                        Dim p = value.Split(";"c)
                        Dim sr As New ReportDocument With {.Name = p(0).Trim(), .mParent = Me, .mLoaded = True}
                        If p.Length > 1 AndAlso p(1).Trim() <> "" Then sr.Database.Tables.Add(New Table With {.Name = p(1).Trim()})
                        If p.Length > 2 AndAlso p(2).Trim() <> "" Then sr.mFields = p(2).Trim()
                        mSubreports.Add(sr)
                    End If
                Next
            End If
            mLoaded = True
        End Sub

        Public Function OpenSubreport(ByVal subreportName As String) As ReportDocument
            Dim sr = mSubreports.FirstOrDefault(Function(x) String.Equals(x.Name, subreportName, StringComparison.OrdinalIgnoreCase))
            If sr Is Nothing Then Throw New ArgumentException("Subreport not found: " & subreportName)
            Return sr
        End Function

        ''' <summary>Translates a Crystal record selection formula into a SQL WHERE condition.</summary>
        Public Shared Function FormulaToSql(ByVal formula As String) As String
            Dim f = If(formula, "").Trim()
            If f = "" Then Return ""
            ' Only field braces, double-quoted strings, in-lists and true are rewritten; the rest
            ' passes unchanged into the SQL, where Crystal evaluates its full formula language.
            f = Regex.Replace(f, "\{([^}]+)\}", Function(m) m.Groups(1).Value.Replace("[", "").Replace("]", ""))
            f = Regex.Replace(f, """([^""]*)""", Function(m) "'" & m.Groups(1).Value.Replace("'", "''") & "'")
            f = Regex.Replace(f, "\bin\s*\[([^\]]*)\]", "IN ($1)", RegexOptions.IgnoreCase)
            f = Regex.Replace(f, "\btrue\b", "1=1", RegexOptions.IgnoreCase)
            Return f
        End Function

        Private Function GetLogOn() As TableLogOnInfo
            Dim t = Database.Tables.FirstOrDefault(Function(x) x.LogOnInfo IsNot Nothing)
            If t IsNot Nothing Then Return t.LogOnInfo
            If mParent IsNot Nothing Then Return mParent.GetLogOn()
            Return Nothing
        End Function

        ''' <summary>Reads the report's rows; Nothing when it has no table.</summary>
        Public Function ReadData() As DataTable
            If Database.Tables.Count = 0 Then Return Nothing
            Dim logon = GetLogOn()
            If logon Is Nothing Then Throw New InvalidOperationException("Logon failed: no logon information was applied to the report's tables.")
            Dim ci = logon.ConnectionInfo
            Dim cs = "Data Source=" & ci.ServerName & ";Initial Catalog=" & ci.DatabaseName & ";User ID=" & ci.UserID & ";Password=" & ci.Password
            Dim sql = "SELECT " & mFields & " FROM " & Database.Tables(0).Name
            Dim where = FormulaToSql(RecordSelectionFormula)
            If where <> "" Then sql &= " WHERE " & where
            Using cn As New SqlConnection(cs)
                cn.Open()
                Using da As New SqlDataAdapter(sql, cn)
                    Dim dt As New DataTable(Database.Tables(0).Name)
                    da.Fill(dt)
                    Return dt
                End Using
            End Using
        End Function

        ''' <summary>Renders title, text objects, main data and subreports' data as text lines.</summary>
        Public Function Render() As RenderedReport
            If Not mLoaded Then Throw New InvalidOperationException("Load report failed: no report is loaded.")
            Dim r As New RenderedReport With {.Title = Name}
            For Each o In ReportDefinition.ReportObjects.OfType(Of TextObject)()
                If o.Text <> "" Then r.Lines.Add(o.Name & ": " & o.Text)
            Next
            For Each ff In DataDefinition.FormulaFields
                If ff.Text <> "" Then r.Lines.Add(ff.Name & ": " & ff.Text)
            Next
            AppendData(Me, r)
            For Each sr In mSubreports
                r.Lines.Add("")
                r.Lines.Add("[" & sr.Name & "]")
                AppendData(sr, r)
            Next
            r.PageCount = Math.Max(1, CInt(Math.Ceiling(r.RowCount / CDbl(RowsPerPage))))
            Return r
        End Function

        Private Shared Sub AppendData(ByVal rpt As ReportDocument, ByVal r As RenderedReport)
            Dim dt = rpt.ReadData()
            If dt Is Nothing Then Return
            r.Lines.Add(String.Join(" | ", dt.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName)))
            For Each row As DataRow In dt.Rows
                r.Lines.Add(String.Join(" | ", row.ItemArray.Select(Function(v) If(v Is DBNull.Value, "", Convert.ToString(v)))))
                r.RowCount += 1
            Next
        End Sub

        ''' <summary>Writes the rendered report as a PDF (only PortableDocFormat is supported by the stand-in).</summary>
        Public Sub ExportToDisk(ByVal formatType As ExportFormatType, ByVal fileName As String)
            If formatType <> ExportFormatType.PortableDocFormat Then Throw New NotSupportedException("The Crystal Reports stand-in exports only PDF.")
            PdfWriterHelper.Write(Render(), fileName)
        End Sub

        ''' <summary>"Prints": each copy is a PDF in the printer's spool folder
        ''' (CRYSTAL_PRINT_FOLDER or &lt;temp&gt;/crystal-printed, then the printer name).</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            ' Collation, the page range and the paper settings are ignored, so each copy holds
            ' every page; Crystal prints only pages startPageN to endPageN, with 0 and 0 meaning
            ' all.
            If nCopies < 1 Then Throw New ArgumentOutOfRangeException(NameOf(nCopies), "Number of copies must be at least 1.")
            Dim root = Environment.GetEnvironmentVariable("CRYSTAL_PRINT_FOLDER")
            If String.IsNullOrEmpty(root) Then root = Path.Combine(Path.GetTempPath(), "crystal-printed")
            Dim printer = If(String.IsNullOrEmpty(PrintOptions.PrinterName), "Default", PrintOptions.PrinterName)
            For Each c In Path.GetInvalidFileNameChars()
                printer = printer.Replace(c, "_"c)
            Next
            Dim dir = Path.Combine(root, printer)
            Directory.CreateDirectory(dir)
            Dim rendered = Render()
            Dim stamp = DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & Guid.NewGuid().ToString("N").Substring(0, 6)
            For i = 1 To nCopies
                PdfWriterHelper.Write(rendered, Path.Combine(dir, Name & "-" & stamp & "-copy" & i & ".pdf"))
            Next
        End Sub

        Public Sub Close()
            mLoaded = False
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Friend NotInheritable Class PdfWriterHelper
        Public Shared Sub Write(ByVal r As RenderedReport, ByVal fileName As String)
            Dim dir = Path.GetDirectoryName(Path.GetFullPath(fileName))
            If dir <> "" Then Directory.CreateDirectory(dir)
            Using fs As New FileStream(fileName, FileMode.Create)
                Dim doc As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 36, 36, 36, 36)
                iTextSharp.text.pdf.PdfWriter.GetInstance(doc, fs)
                ' The title and the rendered lines also go into the document information (readable with
                ' PdfReader.Info), since the page content is compressed.
                doc.AddTitle(r.Title)
                doc.AddSubject("Crystal Reports stand-in rendering")
                doc.AddKeywords(String.Join(vbLf, r.Lines))
                doc.AddCreator("CrystalDecisions stand-in")
                doc.Open()
                Dim bf As iTextSharp.text.pdf.BaseFont
                Dim ttf = "/usr/share/fonts/truetype/dejavu/DejaVuSans.ttf"
                If File.Exists(ttf) Then
                    bf = iTextSharp.text.pdf.BaseFont.CreateFont(ttf, iTextSharp.text.pdf.BaseFont.IDENTITY_H, iTextSharp.text.pdf.BaseFont.EMBEDDED)
                Else
                    bf = iTextSharp.text.pdf.BaseFont.CreateFont(iTextSharp.text.pdf.BaseFont.HELVETICA, iTextSharp.text.pdf.BaseFont.CP1250, iTextSharp.text.pdf.BaseFont.NOT_EMBEDDED)
                End If
                doc.Add(New iTextSharp.text.Paragraph(r.Title, New iTextSharp.text.Font(bf, 14)))
                Dim f As New iTextSharp.text.Font(bf, 9)
                For Each l In r.Lines
                    doc.Add(New iTextSharp.text.Paragraph(If(l = "", " ", l), f))
                Next
                doc.Close()
            End Using
        End Sub
    End Class

End Namespace
