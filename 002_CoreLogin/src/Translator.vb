Imports Infragistics.Win.Misc
Imports Infragistics.Win

''' <summary>
''' Texts of the login dialog, in the language chosen in the connect dialog
''' (Core.DBConnector.TranslatorDefaults.LangID: 0 Czech, 1 Polish).
''' </summary>
Public Class Translator
    ''' <summary>
    ''' Turns a tag such as "&lt;LS:n#&gt;" into a number and looks up the text. Val reads only the
    ''' leading digits of what is left, so a tag with no digits gives 0. Number 0 has no table
    ''' entry, so such a tag shows "&lt;no label&gt;".
    ''' </summary>
    Public Shared ReadOnly Property LocalizedStringByKey(ByVal IDString As String) As String
        Get
            Dim IDNumber As Integer
            ' "<LS:16#>" gives 16.
            IDNumber = Val(Replace(Replace(IDString, "<LS:", ""), "#>", ""))
            Return LocalizedString(IDNumber)
        End Get
    End Property

    Public Shared ReadOnly Property LocalizedString(ByVal IDString As Integer) As String
        Get
            ' An unknown number, an empty entry or a LangID outside 0 to 7 gives "<no label>".
            On Error GoTo Terminator
            ' An error raised inside the lookup, such as an array index past the last entry, jumps
            ' to Terminator. The caller then gets the fallback text instead of an exception.
            Dim Text As String = LocalizedString2(IDString)
            ' Appending "" turns Nothing into an empty string, and Trim makes an entry of only
            ' spaces count as empty. Either way the code falls through to the fallback.
            If Len(Trim(Text & "")) > 0 Then Return Text
Terminator:
            Return "<no label>"
        End Get
    End Property

    ''' <summary>
    ''' Text table keyed by number; each array holds eight entries, one for each LangID 0 to 7.
    ''' </summary>
    Public Shared ReadOnly Property LocalizedString2(ByVal IDString As Integer) As String
        Get
            ' A fresh eight-entry array is built on every call, and only the entry at the current
            ' LangID is returned.
            Dim CZList As String()
            ' Numbers 22 to 24 have no case, so, like any other unlisted number, they reach Case
            ' Else.
            Select Case IDString
                Case 1
                    CZList = {"IxleZa.NET - Přihlášení uživatele", "IxleZa.NET - Logowanie użytkownika", "", "", "", "", "", ""}
                    ' The same index step ends every case. With LangID 1 this returns the Polish
                    ' entry. LangIDs 2 to 7 return "", and LocalizedString replaces that with "<no
                    ' label>".
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 2
                    CZList = {"Způsob přihlášení :", "Sposób logowania:", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 3
                    CZList = {"Rozhraní :", "Interfejs:", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 4
                    CZList = {"Uživatelské jméno :", "Nazwa użytkownika:", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 5
                    CZList = {"Heslo :", "Hasło:", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 6
                    CZList = {"Přiložte vaši kartu ke čtecímu zařízení a vyčkejte na přihlášení.", "Przyłóż kartę do czytnika i poczekaj na zalogowanie.", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 7
                    CZList = {"OK", "OK", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 8
                    CZList = {"Storno", "Anuluj", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 9
                    CZList = {"Přihlášení uživatele", "Logowanie użytkownika", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 10
                    CZList = {"Zvolte způsob přihlášení a zadejte přihlašovací informace.", "Wybierz sposób logowania i wprowadź dane logowania.", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 11
                    CZList = {"Standardní", "Standardowy", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 12
                    CZList = {"Sklad", "Magazyn", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 13
                    CZList = {"Prezentace", "Prezentacja", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 14
                    CZList = {"Server", "Serwer", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 15
                    CZList = {"Terminál", "Terminal", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 16
                    CZList = {"Jméno a heslo", "Nazwa i hasło", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 17
                    CZList = {"Karta", "Karta", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 18
                    CZList = {"Není zadáno uživatelské jméno.", "Nie podano nazwy użytkownika.", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 19
                    CZList = {"Není zadáno heslo.", "Nie podano hasła.", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 20
                    CZList = {"Chybné heslo.", "Błędne hasło.", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 21
                    CZList = {"Neznámý uživatel.", "Nieznany użytkownik.", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                Case 25
                    CZList = {"Zjednodušené externí rozhraní A", "Uproszczony interfejs zewnętrzny A", "", "", "", "", "", ""}
                    Return CZList(Core.DBConnector.TranslatorDefaults.LangID)
                ' Returns an empty string rather than raising an error. LocalizedString shows the
                ' same fallback for this as for an empty language entry.
                Case Else
                    Return ""
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Walks a control tree, setting word-ellipsis trimming on labels and buttons and replacing
    ''' Text on any control whose Tag holds "&lt;LS:n#&gt;".
    ''' </summary>
    Public Shared Sub TranslateContainer(ByVal container As Control)
        Dim Key As Control
        ' Controls holds only the direct children of container. Deeper levels are reached by the
        ' recursive call below.
        For Each Key In container.Controls
            If TypeOf (Key) Is UltraLabel Then
                ' Word-ellipsis trimming shortens text that does not fit at a word boundary and
                ' adds an ellipsis. It is set on every label, whether or not its Tag asks for
                ' translation, because longer translations may overflow the layout.
                CType(Key, UltraLabel).Appearance.TextTrimming = TextTrimming.EllipsisWord
            End If

            If TypeOf (Key) Is UltraButton Then
                CType(Key, UltraButton).Appearance.TextTrimming = TextTrimming.EllipsisWord
            End If

            ' The TypeOf check skips controls whose Tag is Nothing or not a string. The marker
            ' check is case-sensitive, so "<ls:" is not matched. Example: Tag "<LS:5#>" with
            ' LangID 0 sets Text to "Heslo :".
            If TypeOf (Key.Tag) Is String AndAlso CStr(Key.Tag).Contains("<LS:") Then
                ' The old Text is overwritten, so a tagged control whose number has no text ends
                ' up showing "<no label>".
                Key.Text = LocalizedStringByKey(CStr(Key.Tag))
            End If

            ' Children of a UserControl are not visited and need their own call.
            If Key.Controls.Count > 0 AndAlso Not TypeOf (Key) Is UserControl Then
                ' Recurses into panels, group boxes and other containers so that nested tagged
                ' controls are translated as well. Each level gets the same trimming and Tag
                ' handling.
                TranslateContainer(Key)
            End If
        Next
    End Sub
End Class
