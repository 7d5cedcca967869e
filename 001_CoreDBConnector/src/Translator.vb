' Maps numeric text IDs to localized UI strings and writes them onto Windows Forms and
' Infragistics controls. A shared language index in TranslatorDefaults picks the slot of each
' per-ID string array, so it must be set before any lookup or translation pass. Controls and
' toolbar tools opt in with a tag such as "<LS:16#>". TranslateContainer reads the tag,
' LocalizedStringByKey extracts the number, LocalizedString guards the lookup, and
' LocalizedString2 holds the table. Blank or failing lookups come out as the text "<no label>".
Imports Infragistics.Win.Misc
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars

Public Module TranslatorDefaults
    ''' <summary>
    ''' Process-wide language index, 0 by default. Every lookup reads it, so a change affects only
    ''' text fetched afterwards; controls already translated keep their old text until they are
    ''' translated again.
    ''' </summary>
    Private iLangID As Integer = 0
    ''' <summary>
    ''' No range check is made on assignment; values outside 0 to 7 are caught only later, when a
    ''' lookup indexes the string array.
    ''' </summary>
    Public Property LangID() As Integer
        Get
            Return iLangID
        End Get
        Set(ByVal Value As Integer)
            iLangID = Value
        End Set
    End Property
End Module

Public Class Translator
    Public Shared ReadOnly Property LocalizedStringByKey(ByVal IDString As String) As String
        Get
            Dim IDNumber As Integer
            ' Strips the marker text and lets Val read the leading digits, so "<LS:16#>" becomes
            ' "16" and then 16. Val stops at the first non-digit, so "<LS:16>" leaves "16>" and
            ' still gives 16. A tag with no leading digits gives 0, which falls to Case Else and
            ' ends as "<no label>".
            IDNumber = Val(Replace(Replace(IDString, "<LS:", ""), "#>", ""))
            ' IIf evaluates both branches, so LocalizedString runs twice whenever its text is not
            ' blank. LocalizedString already maps blank text to "<no label>", so this check
            ' repeats that same fallback.
            Return IIf(Len(Trim(LocalizedString(IDNumber) & "")) > 0, LocalizedString(IDNumber), "<no label>")
        End Get
    End Property


    Public Shared ReadOnly Property LocalizedString(ByVal IDString As Integer) As String
        Get
            ' An out-of-range LangID makes the array index in LocalizedString2 throw. The handler
            ' then jumps to Terminator and returns the fallback instead of raising.
            On Error GoTo Terminator
            ' Text that is empty or only spaces counts as missing; & "" turns Nothing into an
            ' empty string before Trim. Example: ID 61 with LangID 1 finds "" in slot 1 and
            ' returns "<no label>".
            Return IIf(Len(Trim(LocalizedString2(IDString) & "")) > 0, LocalizedString2(IDString), "<no label>")
' Reached only through the error handler, because the line above always returns.
Terminator:
            Return "<no label>"
        End Get
    End Property


    ''' <summary>
    ''' Raw table lookup with no fallback. Each Case builds an eight-slot array, one slot per LangID
    ''' value, and returns the slot for the current language. Only slots 0 and 1 ever hold text, so
    ''' LangID 2 to 7 always yields blanks, which LocalizedString turns into "&lt;no label&gt;".
    ''' </summary>
    Public Shared ReadOnly Property LocalizedString2(ByVal IDString As Integer) As String
        Get
            ' A fresh array is built on every call, and nothing is cached between lookups.
            Dim CZList As String()
            Select Case IDString
                Case 1
                    CZList = {"Přihlašovací skript", "Skrypt Logowania", "", "", "", "", "", ""}
                    ' Throws IndexOutOfRangeException when LangID is outside 0 to 7. Callers going
                    ' through LocalizedString get "<no label>" instead.
                    Return CZList(TranslatorDefaults.LangID)
                Case 2
                    CZList = {"Název souboru :", "Nazwa pliku:", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 3
                    CZList = {"Připojení pro data", "Połączenie do danych", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 4
                    CZList = {"Server :", "Serwer:", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 5
                    CZList = {"Login :", "Login:", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 6
                    CZList = {"Heslo :", "Hasło:", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 7
                    CZList = {"Timeout :", "Timeout:", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 8
                    CZList = {"Sekund", "Sekund:", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 9
                    CZList = {"Datové úložiště pro soubory je stejné jako úložiště pro data ", "lokalizacja danych dla plików jest taka sama jak lokalizacja danych", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 10
                    CZList = {"Připojení pro soubory", "Połaczenie do plików", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 11
                    CZList = {"Server :", "Serwer:", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 12
                    CZList = {"Login :", "Login:", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 13
                    CZList = {"Heslo :", "Hasło:", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 14
                    CZList = {"Timeout :", "Timeout:", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 15
                    CZList = {"Sekund", "Sekund", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 16
                    CZList = {"Uložit", "Zapisz", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 17
                    CZList = {"Storno", "Anuluj", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 18
                    CZList = {"Správce přihlašovacích skriptů - IxleZa.NET", "Administrator skryptów logowania - Ixleza.NET", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 19
                    CZList = {"Zavřít", "Zamknij", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 20
                    CZList = {"IxleZa.NET - Připojení k serveru", "Ixleza.NET - połączenie z sewrwerem", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 21
                    CZList = {"Soubor připojení :", "Plik połączenia:", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 22
                    CZList = {"Připojovat automaticky", "Połaczyć automatycznie", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 23
                    CZList = {"OK", "OK", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 24
                    CZList = {"Storno", "Anuluj", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 25
                    CZList = {"Připojení k serveru", "Połaczenie z serwerem", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 26
                    CZList = {"Výběr spojení k databázi informačního systému IxleZa. Prosím zvolte soubor s informacemi o připojení...", "Wybór połączenia z bazą danych systemu Ixleza. Proszę wybrać plik z informacjami o połączeniu...", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 27
                    CZList = {"Opravdu smazat vybraný přihlašovací skript?", "Czy na pewno usunąć wybrany skrypt logowania?", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
'----------------------PERSONBASE------------------
                Case 50 'nový
                    CZList = {"Nový", "Nowy", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 51 'upravit
                    CZList = {"Upravit", "Zmień", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 52 'odstranit
                    CZList = {"Odstranit", "Usuń", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 53 'aktualizovat
                    CZList = {"Aktualizovat", "Aktualizuj", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 54 'zavrit
                    CZList = {"Zavřít", "Zamknij", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
'----------------------CONSOLE------------------
                Case 60 'Database
                    CZList = {"Databáze", "Baza danych", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                ' Entries 61 to 66 fill only slot 0, so with LangID 1 they come back from
                ' LocalizedString as "<no label>".
                Case 61
                    CZList = {"Probíhá ověření připojovacího skriptu...", "", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 62
                    CZList = {"Název skriptu", "", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 63
                    CZList = {"Načtení nastavení...", "", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 64
                    CZList = {"Generátor připojení...", "", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 65
                    CZList = {"Otevírání databáze...", "", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)
                Case 66
                    CZList = {"Otevřeno...OK", "", "", "", "", "", "", ""}
                    Return CZList(TranslatorDefaults.LangID)

                ' Unknown IDs, including 0 from an unparsable tag, return an empty string rather
                ' than throwing.
                Case Else
                    Return ""


            End Select
        End Get
    End Property

    ''' <summary>
    ''' Walks a control tree depth-first. Labels and buttons get word-boundary ellipsis trimming,
    ''' and the Text of any control whose string Tag contains "&lt;LS:" is replaced. Controls
    ''' without such a tag keep their designer text.
    ''' </summary>
    Public Shared Sub TranslateContainer(ByVal container As Control)
        Dim Key As Control
        ' An exception anywhere in this loop ends the walk of this container's remaining children
        ' and is discarded. Each recursive call has its own Try, so a failure inside a child stops
        ' only that child's subtree.
        Try
            For Each Key In container.Controls
                If TypeOf (Key) Is UltraLabel Then
                    CType(Key, UltraLabel).Appearance.TextTrimming = TextTrimming.EllipsisWord
                End If

                If TypeOf (Key) Is UltraButton Then
                    CType(Key, UltraButton).Appearance.TextTrimming = TextTrimming.EllipsisWord
                End If

                If TypeOf Key.Tag Is String Then
                    ' Tag is Object, so Contains is late-bound. Only string Tags reach this
                    ' call; other Tags are skipped.
                    If Key.Tag.Contains("<LS:") Then
                        ' The whole tag is passed on, and LocalizedStringByKey strips only the
                        ' marker text. Text around the marker reaches Val: "x<LS:5#>" leaves "x5",
                        ' which Val reads as 0, so the control shows "<no label>".
                        Key.Text = LocalizedStringByKey(Key.Tag)
                    End If
                End If

                ' Recurses into nested containers but not into UserControl instances, whose
                ' children this pass leaves untranslated.
                If Key.Controls.Count > 0 AndAlso Not TypeOf (Key) Is UserControl Then
                    TranslateContainer(Key)
                End If
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Toolbar counterpart: steps through toolbar.Tools and sets the shared caption of each tool
    ''' whose Tag holds "&lt;LS:". There is no error handler here, unlike the control overload, so
    ''' an exception reaches the caller.
    ''' </summary>
    Public Shared Sub TranslateContainer(ByVal toolbar As UltraToolbarsManager)
        Dim Key As ToolBase
        Dim Keys As ToolEnumerator = toolbar.Tools.GetEnumerator
        While Keys.MoveNext
            Key = Keys.Current
            If Not Key.SharedProps.Tag Is Nothing Then
                ' Tag is Object here too, so Contains is resolved at run time on whatever object
                ' the Tag holds.
                If Key.SharedProps.Tag.Contains("<LS:") Then
                    Key.SharedProps.Caption = LocalizedStringByKey(Key.SharedProps.Tag)
                End If
            End If

        End While
    End Sub
End Class
