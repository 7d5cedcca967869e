Imports System.Text.RegularExpressions

''' <summary>
''' FT4000 variant of the highlighting box: its own placeholder set plus orange &lt;ODB&gt; tags.
''' Keep its logic in step with RichTextBoxSyntaxHighligt.
''' </summary>
Public Class RichTextBoxSyntaxHighligtFT4000
    Inherits System.Windows.Forms.RichTextBox

    'Please Only change Values in This Region.
#Region "User Defineable Variables (Normal JB/Test)"
    Private OvladaciKody As String = "<LF>"

    Private Promenne As String = "<CisloDokladu>|<NazevPolozky>|<CP_MJbezDPH>|<CP_MJsDPH>|<PocetMJ>|<MJ>|<CP_CelkembezDPH>|<FISKAL_CelkemsDPH>|<CD_CelkemsDPH>|<CD_CelkembezDPH>|<DPH>|<ODB_Nazev>|<ODB_Ulice>|<ODB_Mesto>|<ODB_PSC>|<PRJ_Nazev>|<PRJ_Ulice>|<PRJ_Mesto>|<PRJ_PSC>|<DOPRAVA>|<D_O_Zaklad>|<D_O_Dan>|<D_O_SDani>|<D_S_Zaklad>|<D_S_Dan>|<D_S_SDani>|<D_Z_Zaklad>|<D_Z_Dan>|<D_Z_SDani>|<Zaokrouhleni>|<Vystavil>|<Datum>|<CisloDokladuDod>|<Castka>|<Ucel>"

    Private PromenneGrafika As String = "<DSP_Begin>|<DSP_End>|<BOLD>|<NORM>"

    ''' <summary>
    ''' Opening and closing tag are listed separately, so each is coloured on its own line, not the
    ''' text between them.
    ''' </summary>
    Private PromenneHideOdberatel As String = "<ODB>|</ODB>"


    Private OvladaciKodyColor As Color = Color.Red
    Private PromenneColor As Color = Color.Blue
    Private PromenneGrafikaColor As Color = Color.Green
    Private PromenneHideOdberatelColor As Color = Color.Orange
    Private StringColor As Color = Color.Violet
#End Region

#Region "Variables"
    'Internal State Variables, They record what is currently selected.
    Private m_strLine As String = ""
    Private m_nContentLength As Integer = 0
    Private m_nLineLength As Integer = 0
    Private m_nLineStart As Integer = 0
    Private m_nLineEnd As Integer = 0

    ''' <summary>
    ''' Shared, so recolouring in one box also stops painting in every other box of this type until
    ''' it finishes.
    ''' </summary>
    Private Shared m_bPaint As Boolean = True
    'When This is Set to false no processing or painting is done.

    'Store the last Known Selection is we restore it after every change.
    Private m_nCurSelection As Integer = 0

#End Region

#Region "Methods, Properties, and Events"

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        ' 15 is WM_PAINT. While m_bPaint is off the paint is dropped, hiding the selection moves
        ' done while colouring.
        If m.Msg = 15 Then  'WM_Paint.

            If m_bPaint Then
                MyBase.WndProc(m)
            Else
                m.Result = IntPtr.Zero
            End If

        Else
            MyBase.WndProc(m)
        End If

    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)

        'When the user changes the text in any way we do the following:

        'Record what the content length is.
        m_nContentLength = Me.TextLength


        'Record the current selection start/length
        Dim nSelStart, nSelLen As Integer

        nSelStart = Me.SelectionStart
        nSelLen = Me.SelectionLength

        'Turn off Paint
        m_bPaint = False

        'Find out where the line start/ends
        'Note we don't use the GetFirstCharIndexOfCurrentLine etc
        ' as they cause the control to scroll to that line as well!
        m_nLineStart = nSelStart

        'Look back until we find a "\n" or the start of the file.
        While m_nLineStart > 0 AndAlso Me.Text.Chars(m_nLineStart - 1) <> ChrW(10)
            ' Example: text "ab" LF "cd" with the caret at 4 gives start 3 and end 5, so length 2
            ' and the line "cd".
            m_nLineStart -= 1
        End While


        'Look Forward until we find a "\n".
        m_nLineEnd = nSelStart
        While m_nLineEnd < Me.Text.Length AndAlso Me.Text.Chars(m_nLineEnd) <> ChrW(10)
            m_nLineEnd += 1
        End While

        m_nLineLength = m_nLineEnd - m_nLineStart
        m_strLine = Me.Text.Substring(m_nLineStart, m_nLineLength)

        'Process the current line.
        ProcessLine()

        'Restore paint settings.
        m_bPaint = True

        MyBase.OnTextChanged(e)

    End Sub

    Private Sub ProcessLine()

        'Reset the selection to the stuff we want to process.
        Dim nSelStart As Integer

        nSelStart = Me.SelectionStart
        ' Colours are set through the selection, which is why it is moved here and restored at the
        ' end.
        Me.SelectionStart = m_nLineStart
        Me.SelectionLength = m_nLineLength

        Me.SelectionColor = Color.Black

        ' Apply Syntax Highlighting by searching for Regular Expression.


        ' Then replace all the sections that match.
        ProcessRegex(OvladaciKody, OvladaciKodyColor)
        ' Later patterns override earlier ones where they overlap, so the order of these calls
        ' decides the final colour.
        ProcessRegex(Promenne, PromenneColor)
        ProcessRegex(PromenneGrafika, PromenneGrafikaColor)
        ProcessRegex(PromenneHideOdberatel, PromenneHideOdberatelColor)
        ' Strings go last, so a placeholder inside quotes ends up violet.
        ProcessRegex("""[^""\\\r\n]*(?:\\.[^""\\\r\n]*)*""", StringColor)

        'Finally Restore the selection.
        Me.SelectionStart = nSelStart
        ' Only the caret start is restored. A selected range is lost.
        Me.SelectionLength = 0
        ' Reset so the next typed character is black.
        Me.SelectionColor = Color.Black

        'Store Current selection again as we are probably about finished.
        m_nCurSelection = nSelStart

    End Sub

    Private Sub ProcessRegex(ByVal strRegex As String, ByVal color As Color)

        'Force the regex to ignore case by specifying this option.
        Dim regexOperator As New Regex(strRegex, RegexOptions.IgnoreCase Or RegexOptions.Compiled)
        Dim nMatchLength, nMatchStart As Integer

        Dim mmatch As Match = regexOperator.Match(m_strLine)

        While mmatch.Success

            'Alter the Rich Text box here.
            nMatchStart = m_nLineStart + mmatch.Index
            nMatchLength = mmatch.Length

            Me.SelectionStart = nMatchStart
            Me.SelectionLength = nMatchLength
            Me.SelectionColor = color


            'Advance to next match.
            mmatch = mmatch.NextMatch()

        End While

    End Sub

    ''' <summary>
    ''' OnTextChanged recolours only the caret line. Call this after loading a whole template to
    ''' colour every line.
    ''' </summary>
    Public Sub ProcessAllLines()

        m_bPaint = False              'Pause drawing

        'Loop throught each line, highlighting each one on its merry way.
        Dim nLine As Integer = 0
        Dim nPos As Integer = 0
        Dim nCharPos As Integer = 0

        Dim nSelStart As Integer    'Store current selection

        nLine = 0
        nCharPos = 0

        nSelStart = Me.SelectionStart

        'Loop through the lines highlighting as you go.
        While nLine < Me.Lines.Length
            m_strLine = Me.Lines(nLine)

            m_nLineStart = nPos
            m_nLineEnd = m_nLineStart + m_strLine.Length
            m_nLineLength = m_strLine.Length

            ProcessLine()                   'Process that line.

            'Setup for the next line.
            nLine += 1
            ' The +1 accounts for one LF between lines. A longer line break would misplace every
            ' following line.
            nPos += m_strLine.Length + 1
        End While

        m_bPaint = True               'Turn Painting on again.

    End Sub

#End Region

End Class
