Imports System.Text.RegularExpressions

''' <summary>
''' RichTextBox that recolours the line holding the caret on every text change. ProcessAllLines
''' recolours the whole text.
''' </summary>
Public Class RichTextBoxSyntaxHighligt
    Inherits System.Windows.Forms.RichTextBox

    'Please Only change Values in This Region.
#Region "User Defineable Variables (Normal JB/Test)"
    Private OvladaciKody As String = "<LF>"

    ''' <summary>
    ''' Each list is a regex alternation matched ignoring case. A name added here must escape any
    ''' regex metacharacters.
    ''' </summary>
    Private Promenne As String = "<CisloDokladu>|<NazevPolozky>|<CenaMJbezDPH>|<CenaMJsDPH>|<PocetMJ>|<MJ>|<CenaPolozkaCelkembezDPH>|<CenaPolozkaCelkemsDPH>|<SazbaDPHPolozka>|<CenaCelkemsDPH>|<CenaCelkembezDPH>|<DPH>|<ODB_Nazev>|<ODB_Ulice>|<ODB_Mesto>|<ODB_PSC>|<PRJ_Nazev>|<PRJ_Ulice>|<PRJ_Mesto>|<PRJ_PSC>|<DOPRAVA>|<D_O_Zaklad>|<D_O_Dan>|<D_O_SDani>|<D_S_Zaklad>|<D_S_Dan>|<D_S_SDani>|<D_Z_Zaklad>|<D_Z_Dan>|<D_Z_SDani>|<Zaokrouhleni>|<Vystavil>|<Datum>"

    Private PromenneGrafika As String = "<_LHR>|<_PHR>|<_LSR>|<_PSR>|<SPOH>|<SPOV>"

    Private OvladaciKodyColor As Color = Color.Red
    Private PromenneColor As Color = Color.Blue
    Private PromenneGrafikaColor As Color = Color.Green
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
    ''' Shared, so while one box is recolouring, paints are also suppressed in every other box of
    ''' this type.
    ''' </summary>
    Private Shared m_bPaint As Boolean = True
    'When This is Set to false no processing or painting is done.

    'Store the last Known Selection is we restore it after every change.
    Private m_nCurSelection As Integer = 0

#End Region

#Region "Methods, Properties, and Events"

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        ' 15 is WM_PAINT. Paints are swallowed while m_bPaint is off, so the selection jumps made
        ' while colouring are never drawn.
        If m.Msg = 15 Then 'WM_Paint.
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

        nSelStart = SelectionStart
        nSelLen = SelectionLength

        'Turn off Paint
        m_bPaint = False

        'Find out where the line start/ends
        'Note we don't use the GetFirstCharIndexOfCurrentLine etc
        'as they cause the control to scroll to that line as well!
        m_nLineStart = nSelStart

        'Look back until we find a "\n" or the start of the file.
        While m_nLineStart > 0 AndAlso Text(m_nLineStart - 1) <> ControlChars.Lf
            ' Example: text "ab" LF "cd" with the caret at 4 gives start 3 and end 5, so length 2
            ' and the line "cd".
            m_nLineStart -= 1
        End While

        'Look Forward until we find a "\n".
        m_nLineEnd = nSelStart
        While m_nLineEnd < Text.Length AndAlso Text(m_nLineEnd) <> ControlChars.Lf
            m_nLineEnd += 1
        End While

        m_nLineLength = m_nLineEnd - m_nLineStart
        m_strLine = Text.Substring(m_nLineStart, m_nLineLength)

        'Process the current line.
        ProcessLine()

        'Restore paint settings.
        m_bPaint = True

        MyBase.OnTextChanged(e)

    End Sub


    Private Sub ProcessLine()

        'Reset the selection to the stuff we want to process.
        Dim nSelStart, nSelLen As Integer

        nSelStart = SelectionStart
        ' Colouring works only through the selection, so the selection is moved here and put back
        ' afterwards.
        SelectionStart = m_nLineStart
        SelectionLength = m_nLineLength

        ' First reset everything to black.
        SelectionColor = Color.Black

        ' Apply Syntax Highlighting by searching for Regular Expression.

        ' Then replace all the sections that match.
        ProcessRegex(OvladaciKody, OvladaciKodyColor)
        ' Order matters: on overlapping text a later pattern overrides an earlier one.
        ProcessRegex(Promenne, PromenneColor)
        ProcessRegex(PromenneGrafika, PromenneGrafikaColor)
        ' Quoted strings are coloured last, so a placeholder inside quotes ends up violet.
        ProcessRegex("""[^""\\\r\n]*(?:\\.[^""\\\r\n]*)*""", StringColor)

        'Finally Restore the selection.
        SelectionStart = nSelStart
        ' Only the caret position comes back. Any selected range is collapsed.
        SelectionLength = 0
        ' Reset so that text typed next starts black, not in a highlight colour.
        SelectionColor = Color.Black

        'Store Current selection again as we are probably about finished.
        m_nCurSelection = nSelStart

    End Sub

    Private Sub ProcessRegex(ByVal strRegex As String, ByVal color As Color)

        'Force the regex to ignore case by specifying this option.
        Dim regexOperator As New Regex(strRegex, RegexOptions.IgnoreCase Or RegexOptions.Compiled)
        Dim nMatchLength, nMatchStart As Integer

        Dim mmatch As Match = regexOperator.Match(m_strLine)

        While mmatch.Success

            'Alter the RichText box here.
            nMatchStart = m_nLineStart + mmatch.Index
            nMatchLength = mmatch.Length

            SelectionStart = nMatchStart
            SelectionLength = nMatchLength
            SelectionColor = color

            'Advance to next match.
            mmatch = mmatch.NextMatch()

        End While

    End Sub

    ''' <summary>
    ''' OnTextChanged only handles the caret line, so text loaded in one go needs this call to
    ''' colour its other lines.
    ''' </summary>
    Public Sub ProcessAllLines()

        m_bPaint = False              'Pause drawing

        'Loop throught each line, highlighting each one on its merry way.
        Dim nLine As Integer = 0
        Dim nPos As Integer = 0
        Dim nCharPos As Integer = 0

        Dim nSelStart As Integer
        'Store current selection

        nLine = 0
        nCharPos = 0

        nSelStart = SelectionStart

        'Loop through the lines highlighting as you go.
        While nLine < Lines.Length
            m_strLine = Lines(nLine)

            m_nLineStart = nPos
            m_nLineEnd = m_nLineStart + m_strLine.Length
            m_nLineLength = m_strLine.Length

            ProcessLine()
            'Process that line.

            'Setup for the next line.
            nLine += 1
            ' The +1 skips the single LF between lines. A two-character break would shift every
            ' later line.
            nPos += m_strLine.Length + 1
        End While

        m_bPaint = True               'Turn Painting on again.

    End Sub

#End Region

End Class
