' A user control that wraps a rich text box with a toolbar manager for character formatting,
' alignment, clipboard, undo, find, font and color choice, and spell checking. Toolbar clicks and
' value changes write formatting into the current selection, and every selection change pushes the
' selection's font, style, size and alignment back into the toolbar with the toolbar events
' switched off. A mouse press records the spelling error under the pointer, and the spell-check
' context menu reads that record to fill its suggestions and to replace the misspelt word. Callers
' exchange content through the RTF property and can read an HTML rendering of it.
Imports Infragistics.Win.UltraWinToolbars

Public Class ctlRTFEditor
    Public HasFileName As Boolean
    ''' <summary>
    ''' Reading returns the box's full RTF markup. Writing first tries to load the value as RTF.
    ''' </summary>
    Public Property RTF() As String
        Get
            RTF = RichTextBox1.Rtf
        End Get
        Set(ByVal Value As String)
            ' This needs to have the crlf's in order to work
            Try
                RichTextBox1.Rtf = Value
            Catch
                ' If the value is not accepted as RTF, it is loaded as plain text instead, so any
                ' markup in it shows up literally.
                RichTextBox1.Text = Value
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Each read converts the box's current RTF to HTML, so the result always reflects the latest
    ''' edits.
    ''' </summary>
    Public ReadOnly Property HTML() As String
        Get
            Dim r As New Core.Utils.RTFtoHTML
            r.rtf = RichTextBox1.Rtf
            HTML = r.html
        End Get
    End Property

    ''' <summary>
    ''' Dispatches on the tool key. The Bold, Italic and Underline state buttons arrive with Checked
    ''' already holding the new state, so Checked False clears that style bit and Checked True sets
    ''' it.
    ''' </summary>
    Private Sub RTFUltraToolbarsManager_ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs) Handles RTFUltraToolbarsManager.ToolClick
        Dim colorPickerTool As PopupColorPickerTool
        Dim toolKey As String

        Dim stateButtonTool As StateButtonTool
        Dim result As DialogResult

        toolKey = e.Tool.Key
        Select Case toolKey
            Case "SaveRTF"

            Case "Bold"
                ' check for null selectionfont. if so get it
                If RichTextBox1.SelectionFont Is Nothing Then
                    ' SelectionFont is Nothing when the selection mixes fonts. In that case one
                    ' font built from the whole toolbar state is applied to the entire selection,
                    ' which also applies the new bold state.
                    RichTextBox1.SelectionFont = GetCurrentFontInfo()
                Else
                    stateButtonTool = CType(e.Tool, StateButtonTool)
                    Select Case stateButtonTool.Checked
                        Case False
                            ' Only the bold bit changes and the other bits are kept. For example,
                            ' Bold Or Italic with Bold unchecked becomes Style And Not Bold, which
                            ' is Italic.
                            RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, RichTextBox1.SelectionFont.Style And Not FontStyle.Bold)
                        Case True
                            RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, RichTextBox1.SelectionFont.Style Or FontStyle.Bold)
                    End Select
                End If
                ' set or unset bold for the selection.
            Case "Italic"
                ' check for null selectionfont. if so get it
                If RichTextBox1.SelectionFont Is Nothing Then
                    ' This branch and the Underline branch below work the same way as Bold, each
                    ' on its own style bit.
                    RichTextBox1.SelectionFont = GetCurrentFontInfo()
                Else
                    stateButtonTool = CType(e.Tool, StateButtonTool)
                    Select Case stateButtonTool.Checked
                        Case False
                            RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, RichTextBox1.SelectionFont.Style And Not FontStyle.Italic)
                        Case True
                            RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, RichTextBox1.SelectionFont.Style Or FontStyle.Italic)
                    End Select
                End If
            Case "Underline"
                ' check for null selectionfont. if so get it
                If RichTextBox1.SelectionFont Is Nothing Then
                    RichTextBox1.SelectionFont = GetCurrentFontInfo()
                Else
                    stateButtonTool = CType(e.Tool, StateButtonTool)
                    Select Case stateButtonTool.Checked
                        Case False
                            RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, RichTextBox1.SelectionFont.Style And Not FontStyle.Underline)
                        Case True
                            RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, RichTextBox1.SelectionFont.Style Or FontStyle.Underline)
                    End Select
                End If
            Case "Align Left"
                ' set the left align.
                ' all aligment is done through the state button's checked property.
                ' it is a mutually exclusive option set and is set to the checked state
                ' when the AfterToolClick event fires.                                               
                RichTextBox1.SelectionAlignment = HorizontalAlignment.Left
            Case "Align Center"
                RichTextBox1.SelectionAlignment = HorizontalAlignment.Center
            Case "Align Right"
                RichTextBox1.SelectionAlignment = HorizontalAlignment.Right

            Case "Color"
                ' set the foreground color for the selection.                                       
                colorPickerTool = CType(e.Tool, PopupColorPickerTool)
                RichTextBox1.SelectionColor = colorPickerTool.SelectedColor

            Case "Cut"
                ' Cut, Copy and Paste go through the system clipboard. Paste lets the box choose
                ' the clipboard format.
                RichTextBox1.Cut()
            Case "CopyRTF"
                RichTextBox1.Copy()
            Case "PasteRTF"
                RichTextBox1.Paste()

            Case "Undo"
                ' check for the ability to undo then perform it.
                If RichTextBox1.CanUndo Then
                    RichTextBox1.Undo()
                End If
            Case "Find"
                Dim sSearch As String
                ' InputBox returns an empty string both on Cancel and on empty input, so neither
                ' case searches. Find(String) searches the whole text and selects the first match,
                ' if there is one.
                sSearch = InputBox("Input the text to find", "Find")
                If sSearch <> "" Then RichTextBox1.Find(sSearch)
            Case "Font", "Font Size"
                ' Both the Font and the Font Size keys open the same dialog, seeded with the
                ' selection's font. Cancel leaves the selection unchanged.
                FontDialog1.Font = RichTextBox1.SelectionFont
                result = FontDialog1.ShowDialog()
                If result = DialogResult.OK Then
                    RichTextBox1.SelectionFont = FontDialog1.Font
                End If
            Case "Spelling"
                spellChecker.ShowSpellCheck(RichTextBox1)

            Case "AddToDictionary"
                ' Both items act on the error recorded by the MouseDown handler. The menu shows
                ' them only when such an error exists.
                spellChecker.AddWordToUserDictionary(lastClickedSpellingError.CheckedWord)
            Case "IgnoreAll"
                spellChecker.IgnoreAll(lastClickedSpellingError.CheckedWord)
            Case "Suggestions"
                Dim buffer As String
                Dim newText As String
                Dim replacement As String

                ' The chosen suggestion is the text of the list item that was clicked.
                replacement = e.ListToolItem.Text

                buffer = RichTextBox1.Text

                newText = buffer.Substring(0, lastClickedSpellingError.StartIndex) + replacement + buffer.Substring(lastClickedSpellingError.EndIndex + 1)

                ' StartIndex and EndIndex are both inclusive, so the length is End minus Start
                ' plus one. For example, an error at 4 through 7 selects 4 characters starting at
                ' 4. Replacing through the selection keeps the formatting of the rest of the text.
                RichTextBox1.Select(lastClickedSpellingError.StartIndex, lastClickedSpellingError.EndIndex - lastClickedSpellingError.StartIndex + 1)
                RichTextBox1.SelectedText = replacement
        End Select
    End Sub

    ''' <summary>
    ''' Builds a font from the toolbar state. The style bits are ORed from the checked Bold, Italic
    ''' and Underline buttons, the family comes from the Font tool and the size from the Font Size
    ''' tool. For example, with Bold and Underline checked, "Arial" and "12", the result is Arial 12
    ''' Bold Or Underline. A size of "abc" or "0" falls back to the control's own font size.
    ''' </summary>
    Private Function GetCurrentFontInfo() As Font
        ' get the state of the selection of the font.
        Dim fs As FontStyle = FontStyle.Regular
        Dim stateButtonTool As StateButtonTool

        stateButtonTool = CType(RTFUltraToolbarsManager.Tools("Bold"), StateButtonTool)
        If stateButtonTool.Checked Then fs = fs Or FontStyle.Bold
        stateButtonTool = CType(RTFUltraToolbarsManager.Tools("Italic"), StateButtonTool)
        If stateButtonTool.Checked Then fs = fs Or FontStyle.Italic
        stateButtonTool = CType(RTFUltraToolbarsManager.Tools("Underline"), StateButtonTool)
        If stateButtonTool.Checked Then fs = fs Or FontStyle.Underline
        Dim fontTool As FontListTool
        fontTool = CType(RTFUltraToolbarsManager.Tools("Font"), FontListTool)
        Dim fontSizeTool As ComboBoxTool
        fontSizeTool = CType(RTFUltraToolbarsManager.Tools("Font Size"), ComboBoxTool)
        ' When the size box is empty or not numeric, the control's own font size is used.
        Dim size As Single
        If Not Single.TryParse(fontSizeTool.Text, size) OrElse size <= 0 Then size = RichTextBox1.Font.Size
        Dim f As New Font(fontTool.Text, size, fs)
        Return f
    End Function

    ''' <summary>
    ''' Color changes apply to the selection directly. Font changes swap only the family, and size
    ''' changes swap only the size.
    ''' </summary>
    Private Sub RTFUltraToolbarsManager_ToolValueChanged(ByVal sender As Object, ByVal e As ToolEventArgs) Handles RTFUltraToolbarsManager.ToolValueChanged
        ' handle font size changes.
        Dim toolKey As String
        toolKey = e.Tool.Key
        Dim fTool As FontListTool
        Dim colorPickerTool As PopupColorPickerTool
        Dim fsTool As ComboBoxTool

        Select Case toolKey
            Case "Color"
                colorPickerTool = CType(e.Tool, PopupColorPickerTool)
                RichTextBox1.SelectionColor = colorPickerTool.SelectedColor
            Case "Font"
                fTool = CType(e.Tool, FontListTool)
                If RichTextBox1.SelectionFont Is Nothing Then
                    RichTextBox1.SelectionFont = GetCurrentFontInfo()
                Else
                    ' Keeps the selection's size and style and changes only the family name.
                    RichTextBox1.SelectionFont = New Font(fTool.Text, RichTextBox1.SelectionFont.Size, RichTextBox1.SelectionFont.Style)
                End If
            Case "Font Size"
                ' set the new font size.
                fsTool = CType(RTFUltraToolbarsManager.Tools("Font Size"), ComboBoxTool)
                Try
                    ' Val reads the leading number, so "12pt" gives 12 and "abc" gives 0. A zero
                    ' size, or a mixed selection whose SelectionFont is Nothing, makes this line
                    ' throw. The empty Catch then leaves the selection as it was.
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont.Name, CSng(Val(fsTool.Text)), RichTextBox1.SelectionFont.Style)
                Catch
                End Try
        End Select
    End Sub

    Private Sub RTFUltraToolbarsManager_AfterToolCloseup(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolDropdownEventArgs) Handles RTFUltraToolbarsManager.AfterToolCloseup
        ' set focus to the richtext box after the font, or color dialogs close.
        Dim toolKey As String
        toolKey = e.Tool.Key
        Select Case toolKey
            Case "Color", "Font", "Font Size"
                ' Returns keyboard focus to the text so typing continues there after a dropdown
                ' closes.
                RichTextBox1.Focus()
        End Select
    End Sub

    Private Sub RichTextBox1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.SelectionChanged
        ' update state of the toolbar based on font(s) selected.
        Dim fsTool As ComboBoxTool
        Dim fTool As FontListTool
        Dim buttonTool As StateButtonTool

        ' disable the toolbars manager's events so we dont get stuck in an event-loop
        ' or the cpu maxed out.
        RTFUltraToolbarsManager.EventManager.SetEnabled(ToolbarEventIds.ToolClick, False)
        RTFUltraToolbarsManager.EventManager.SetEnabled(ToolbarEventIds.ToolValueChanged, False)

        ' For a mixed-font selection, the style buttons and the font boxes keep their previous
        ' values.
        If Not RichTextBox1.SelectionFont Is Nothing Then
            buttonTool = CType(RTFUltraToolbarsManager.Tools("Bold"), StateButtonTool)
            buttonTool.Checked = RichTextBox1.SelectionFont.Bold
            buttonTool = CType(RTFUltraToolbarsManager.Tools("Italic"), StateButtonTool)
            buttonTool.Checked = RichTextBox1.SelectionFont.Italic
            buttonTool = CType(RTFUltraToolbarsManager.Tools("Underline"), StateButtonTool)
            buttonTool.Checked = RichTextBox1.SelectionFont.Underline
            fTool = CType(RTFUltraToolbarsManager.Tools("Font"), FontListTool)
            fTool.Text() = RichTextBox1.SelectionFont.Name
            fsTool = CType(RTFUltraToolbarsManager.Tools("Font Size"), ComboBoxTool)
            ' The point size is written into the combo box as its text form, so 10.5 appears as
            ' 10.5.
            fsTool.Text = RichTextBox1.SelectionFont.Size
        End If

        ' The alignment buttons are mutually exclusive, so checking the matching one unchecks the
        ' other two.
        Select Case RichTextBox1.SelectionAlignment
            Case HorizontalAlignment.Left
                buttonTool = CType(RTFUltraToolbarsManager.Tools("Align Left"), StateButtonTool)
            Case HorizontalAlignment.Right
                buttonTool = CType(RTFUltraToolbarsManager.Tools("Align Right"), StateButtonTool)
            Case HorizontalAlignment.Center
                buttonTool = CType(RTFUltraToolbarsManager.Tools("Align Center"), StateButtonTool)
        End Select
        buttonTool.Checked = True

        ' The Undo tool is enabled only while the box has an action it can undo.
        RTFUltraToolbarsManager.Tools("Undo").SharedProps.Enabled = RichTextBox1.CanUndo

        ' enable the toolbars manager's events
        RTFUltraToolbarsManager.EventManager.SetEnabled(ToolbarEventIds.ToolClick, True)
        RTFUltraToolbarsManager.EventManager.SetEnabled(ToolbarEventIds.ToolValueChanged, True)
    End Sub

    ''' <summary>
    ''' Records the spelling error found at the last mouse press. It is Nothing when the press was
    ''' over selected text or found no error.
    ''' </summary>
    Private lastClickedSpellingError As Infragistics.Win.UltraWinSpellChecker.Error
    Private Sub RichTextBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RichTextBox1.MouseDown

        ' The lookup is done only for a press with no selection. Otherwise the record is cleared,
        ' which hides the dictionary items in the context menu.
        If RichTextBox1.SelectionLength = 0 Then
            lastClickedSpellingError = spellChecker.GetErrorAtPoint(RichTextBox1, New Point(e.X, e.Y))
        Else
            lastClickedSpellingError = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the suggestion list each time the spell-check context menu opens, from the error
    ''' recorded at the last mouse press.
    ''' </summary>
    Private Sub RTFUltraToolbarsManager_BeforeToolDropdown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles RTFUltraToolbarsManager.BeforeToolDropdown
        If e.Tool.Key = "SpellCheckingContextMenu" Then


            Dim listTool As ListTool = CType(RTFUltraToolbarsManager.Tools("Suggestions"), ListTool)

            listTool.ListToolItems.Clear()

            If lastClickedSpellingError IsNot Nothing Then

                If lastClickedSpellingError.Suggestions.Count = 0 Then
                    ' When there are no suggestions, a single disabled placeholder is shown so the
                    ' list is not empty.
                    Dim x As ListToolItem = listTool.ListToolItems.Add(Nothing, "(no spelling suggetions)")
                    x.Enabled = False
                Else
                    Dim i As Integer
                    For i = 0 To lastClickedSpellingError.Suggestions.Count - 1

                        Dim item As ListToolItem
                        item = listTool.ListToolItems.Add(Nothing, lastClickedSpellingError.Suggestions(i))

                        ' Stops once the index reaches MaxSuggestions minus one. Because i starts
                        ' at 0, at most five items are added: eight suggestions show only the
                        ' first five.
                        If i >= MaxSuggestions - 1 Then Exit For
                    Next
                End If

                ' Add to Dictionary and Ignore All appear only when the click was on an error,
                ' because their handlers read lastClickedSpellingError.
                RTFUltraToolbarsManager.Tools("AddToDictionary").SharedProps.Visible = True
                RTFUltraToolbarsManager.Tools("IgnoreAll").SharedProps.Visible = True
            Else

                RTFUltraToolbarsManager.Tools("AddToDictionary").SharedProps.Visible = False
                RTFUltraToolbarsManager.Tools("IgnoreAll").SharedProps.Visible = False
            End If
        End If
    End Sub

    Private Sub frmRTFDocument_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Attaches the spell-check menu as the text box's context menu, so a right-click first
        ' runs MouseDown and then opens the menu that BeforeToolDropdown fills.
        RTFUltraToolbarsManager.SetContextMenuUltra(RichTextBox1, "SpellCheckingContextMenu")
    End Sub

    ''' <summary>
    ''' Upper bound on the number of suggestions listed in the context menu.
    ''' </summary>
    Private Const MaxSuggestions = 5

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As FontListTool = CType(RTFUltraToolbarsManager.Tools("Font"), FontListTool)
    End Sub
End Class
