' Shows an editor tree of rights for one user account, loads it level by level from the rights
' list, marks each right with what the account, its group and the logged-in user hold, and writes
' the account's choices back to the rights table. Nacist must run first: it stores the account and
' group IDs, fills the tree, tags each editable node with a RightSetting copy and keeps those
' nodes in cTree. The check, selection, checkbox and date handlers edit that tag and call SetNode
' to redraw the node text. Ulozit_Opravneni then walks cTree and inserts, updates or deletes one
' row per right. While the group ID is -1, the handlers and SetNode return at once, so nothing is
' edited or redrawn.
Imports System.ComponentModel
Imports Core.Uzivatele.Setting
Imports Core.Uzivatele.Setting.UserAccounts
Imports Core.NETCore
Imports Core.NETCore.UserInterface
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Namespace Uzivatele.Setting.ActiveXControls
    ''' <summary>
    ''' The tree nodes are keyed by the right's ID as text, so a key such as "42" both finds a node
    ''' in the tree and, through Val, gives the ID written to the database.
    ''' </summary>
    Public Class sctlEditorOpravneni
        ''' <summary>
        ''' Struktura definuje jednotlivé nastavení pro strom editoru práv.
        ''' </summary>
        ''' <remarks></remarks>
        Private Structure RightSetting

            ''' <summary>
            ''' ID opravnění
            ''' </summary>
            ''' <remarks></remarks>
            Dim ID As Integer
            ''' <summary>
            ''' True pokud má vybrané oprávnění omezenou platnost
            ''' </summary>
            ''' <remarks></remarks>
            Dim OmezenaPlatnost As Boolean
            ''' <summary>
            ''' Celé jméno uživatele, který vybrané oprávnění přidělil.
            ''' </summary>
            ''' <remarks></remarks>
            Dim Pridelil As String
            ''' <summary>
            ''' ID uživatele, který vybrané oprávnění přidělil.
            ''' </summary>
            ''' <remarks></remarks>
            Dim IDPridelil As Integer
            ''' <summary>
            ''' Datum, od kterého vybrané oprávnění platí
            ''' </summary>
            ''' <remarks></remarks>
            Dim PlatnostOd As Date
            ''' <summary>
            ''' Datum, do kterého vybrané oprávnění platí
            ''' </summary>
            ''' <remarks></remarks>
            Dim platnostDo As Date
            ''' <summary>
            ''' True pokud je vybrané oprávnění zaškrtávací (lze ho uživateli přidělit)
            ''' </summary>
            ''' <remarks></remarks>
            Dim JeDodatecnePravo As Boolean
            ''' <summary>
            ''' Celý název vybraného oprávnění
            ''' </summary>
            ''' <remarks></remarks>
            Dim Nazev As String
        End Structure

#Region "PROPERTIES AND METHODS"

        ''' <summary>
        ''' Dataset uchovavajici strukturu oprávnění
        ''' </summary>
        ''' <remarks></remarks>
        Private DS As New DataSet
        ''' <summary>
        ''' Kolekce pro editor strom
        ''' </summary>
        ''' <remarks></remarks>
        Private cTree As Collection

        ''' <summary>
        ''' Funkce nacte strom opravneni pro vybrany uzivatelsky ucet
        ''' </summary>
        ''' <param name="IDUcet"> ID vybraneho uzivatelskeho uctu </param>
        ''' <remarks></remarks>
        Public Sub Nacist(ByVal IDUcet As Integer)
            ' Loading with only an account leaves the group at -1, and every handler and SetNode
            ' then return early, so the tree can be viewed but its validity data and texts are not
            ' edited.
            iIDUcet = IDUcet
            iIDSkupina = -1
            Nacist()
        End Sub
        ''' <summary>
        ''' Funkce nacte strom opravneni pro vybrany uzivatelsky ucet a jeho skupinu
        ''' </summary>
        ''' <param name="IDUcet"> ID vybraneho uzivatelskeho uctu </param>
        ''' <param name="IDSkupina"> ID skupiny uzivatelskeho uctu </param>
        ''' <remarks></remarks>
        Public Sub Nacist(ByVal IDUcet As Integer, ByVal IDSkupina As Integer)
            iIDUcet = IDUcet
            iIDSkupina = IDSkupina
            Nacist()
        End Sub

        ''' <summary>
        ''' Both IDs start at -1, the value that every handler checks for before it touches a node's
        ''' tag.
        ''' </summary>
        Private iIDUcet As Integer = -1
        Private iIDSkupina As Integer = -1

        ''' <summary>
        ''' Funkce nacte strom opravneni pro vybrany uzivatelsky ucet
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub Nacist()
            ' Builds the tree one level at a time, so each parent node already exists when its
            ' children are added at the next level; any failure is reported once and ends the load
            ' at that point.
            Dim sSQL As String
            Dim Uroven As Integer
            Dim iUroven As Integer
            Dim rsTemp As ADODB.Recordset
            Dim nd As Infragistics.Win.UltraWinTree.UltraTreeNode

            ' cTree is rebuilt on every load and holds only the nodes that receive a RightSetting
            ' tag, keyed by the node key, in load order.
            cTree = New Collection

            Try

                rsTemp = New ADODB.Recordset

                ' The loop runs from level 1 to the number of distinct levels, so levels must be
                ' numbered 1 to N without gaps; with levels 1, 2 and 3 the count is 3 and all
                ' load, but with levels 1, 2 and 4 the count is still 3 and level 4 is never read.
                Uroven = GetPocetUrovni()

                For iUroven = 1 To Uroven

                    ' Progress is reported as the current level out of the total, for example 2 of
                    ' 3, and is cleared after the loop.
                    Core.NETCore.UserInterface.MainForm.GetNew.RaiseProgress(Uroven, iUroven, Translator.LocalizedStringByKey("<LS:1929#>"))

                    ' Level 1 nodes go straight onto the tree root, while deeper levels are hung
                    ' under their parent node found by key.
                    If iUroven = 1 Then
                        ' Each right is joined four times to the rights table: for the logged-in
                        ' user's group (CGroup), the logged-in user (CUser), the edited group
                        ' (EGroup) and the edited account (EUser); a missing match becomes -1, so
                        ' any other value means that holder has the right. The grantor's full name
                        ' comes from the users table through the account's own row.
                        sSQL = "SELECT " & _
                                 " UZIVATELE_Opravneni_Seznam.ID, " & _
                               "  UZIVATELE_Opravneni_Seznam.ID_Parent, " & _
                               "  UZIVATELE_Opravneni_Seznam.Is_Label, " & _
                               "  UZIVATELE_Opravneni_Seznam.Nazev, " & _
                               "  UZIVATELE_Opravneni_Seznam.ID_Level, " & _
                               " Prava_User.ID_Pridelil , " & _
                               "Prava_User.OmezitPlatnost , " & _
                               "Prava_User.PlatnostOd , " & _
                               "Prava_User.PlatnostDo , " & _
                               "Prava_User.Popis , " & _
                               "UPD.Pridelil , " & _
                               " " & _
                               "isnull(Prava_CurrentGroup.ID, -1) AS CGroup, " & _
                               "isnull(Prava_CurrentUser.ID, -1) AS CUser, " & _
                               "isnull(Prava_Group.ID, -1) AS EGroup, " & _
                               "isnull(Prava_User.ID, -1) AS EUser" & _
                               " FROM          " & _
                               " UZIVATELE_Opravneni_Seznam " & _
                               " LEFT OUTER JOIN " & _
                               " (SELECT * from UZIVATELE_Opravneni WHERE ID_Uzivatel=" & CurrentConnection.mdCurrent.User.IDGroup & ") Prava_CurrentGroup " & _
                               " ON UZIVATELE_Opravneni_Seznam.ID = Prava_CurrentGroup.ID_Opravneni " & _
                               " LEFT OUTER JOIN " & _
                               " (SELECT * from UZIVATELE_Opravneni WHERE ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ") Prava_CurrentUser" & _
                               " ON UZIVATELE_Opravneni_Seznam.ID = Prava_CurrentUser.ID_Opravneni " & _
                               " LEFT OUTER JOIN " & _
                               " (SELECT * from UZIVATELE_Opravneni WHERE ID_Uzivatel=" & iIDSkupina & ") Prava_Group " & _
                               " ON UZIVATELE_Opravneni_Seznam.ID = Prava_Group.ID_Opravneni " & _
                               " LEFT OUTER JOIN " & _
                               " (SELECT * from UZIVATELE_Opravneni WHERE ID_Uzivatel=" & iIDUcet & ") Prava_User " & _
                               " ON UZIVATELE_Opravneni_Seznam.ID = Prava_User.ID_Opravneni " & _
                               " LEFT JOIN " & _
                               " (SELECT ID as ID_Pridelil, LTrim(Titul_Pred + ' ' + Jmeno + ' ' + Prijmeni + ' ' + Titul_Za) as Pridelil FROM UZIVATELE ) UPD " & _
                               " ON UPD.ID_Pridelil = Prava_User.ID_Pridelil " & _
                               " where ID_Level=" & iUroven
                        rsTemp.Open(sSQL, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                        While Not rsTemp.EOF

                            ' The text shows the ID padded to three digits, so ID 7 reads "(007) -
                            ' name" and ID 1234 reads "(1234) - name".
                            nd = Tree.Nodes.Add(rsTemp.Fields("ID").Value, "(" & _
                                                                 Format(rsTemp.Fields("ID").Value, "#000") & ") - " & _
                                                                 Trim(rsTemp.Fields("Nazev").Value & ""))

                            ' At level 1, label rows only get a lock icon and bold font; they get
                            ' no tag and are not added to cTree, so saving ignores them.
                            If Val(rsTemp.Fields("Is_Label").Value & "") = 1 Then
                                nd.LeftImages.Add(My.Resources.Zamek_16)
                                nd.Override.NodeAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                                nd.Override.NodeAppearance.FontData.Name = "Arial"
                            Else
                                ' Non-label rights start as plain check boxes; the group test
                                ' below can turn them into tri-state nodes.
                                nd.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox

                                ' The node can be changed only if the logged-in user or their
                                ' group holds this right, or the logged-in user is a supervisor;
                                ' this keeps users from granting rights they do not have.
                                If Not (Val(rsTemp.Fields("CGroup").Value & "") = -1) Or _
                                    Not (Val(rsTemp.Fields("CUser").Value & "") = -1) Or _
                                    CurrentConnection.mdCurrent.User.IsSupervisor Then

                                    nd.Enabled = True

                                Else

                                    nd.Enabled = False

                                End If

                                ' A row for the edited account checks the node, which is later
                                ' saved as kept.
                                If Val(rsTemp.Fields("EUser").Value & "") <> -1 Then
                                    nd.CheckedState = System.Windows.Forms.CheckState.Checked
                                End If

                                ' A right held by the edited group switches the node to tri-state
                                ' and greys it out; since its style is no longer CheckBox, it is
                                ' not an additional right, the panel does not edit it and saving
                                ' deletes the account's own row for it.
                                If Val(rsTemp.Fields("EGroup").Value & "") <> -1 Then
                                    nd.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBoxTriState
                                    nd.LeftImages.Add(My.Resources.Spell_16)
                                    nd.Override.NodeAppearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
                                    nd.Override.NodeAppearance.ForeColor = Color.Gray
                                End If

                                ' The clock icon marks a right the account holds with limited
                                ' validity.
                                If Val(rsTemp.Fields("OmezitPlatnost").Value & "") = 1 Then
                                    nd.LeftImages.Add(My.Resources.ChronoSync_16)
                                End If

                                ' RightSetting is a Structure, so this value is copied into the
                                ' node's Tag, and later edits must read the Tag, change the copy
                                ' and assign it back.
                                Dim RS As RightSetting = Nothing

                                RS.ID = rsTemp.Fields("ID").Value
                                RS.Nazev = Trim(rsTemp.Fields("Nazev").Value & "")

                                ' Dates stay at their default value when the column is not a date,
                                ' for example when the account has no row for this right.
                                If DateTime.mdDateTime.IsDateTime(rsTemp.Fields("PlatnostDo").Value) Then
                                    RS.platnostDo = CType(rsTemp.Fields("PlatnostDo").Value, Date)
                                End If

                                If DateTime.mdDateTime.IsDateTime(rsTemp.Fields("PlatnostOd").Value) Then
                                    RS.PlatnostOd = CType(rsTemp.Fields("PlatnostOd").Value, Date)
                                End If

                                ' With no account row, ID_Pridelil is null, so Val of the empty
                                ' text gives 0 and the grantor name is empty.
                                RS.IDPridelil = Val(rsTemp.Fields("ID_Pridelil").Value & "")
                                RS.Pridelil = Trim(rsTemp.Fields("Pridelil").Value & "")

                                If Val(rsTemp.Fields("OmezitPlatnost").Value & "") = 1 Then
                                    RS.OmezenaPlatnost = True
                                Else
                                    RS.OmezenaPlatnost = False
                                End If

                                ' Only nodes still in plain CheckBox style, not label or
                                ' tri-state, count as additional rights that the validity panel
                                ' may edit.
                                RS.JeDodatecnePravo = If(nd.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox, True, False)

                                nd.Tag = RS

                                ' cTree keys match the tree keys, so each right appears at most
                                ' once; a second node with the same key makes Add fail and ends
                                ' the load.
                                cTree.Add(nd, nd.Key)

                                ' SetNode redraws the text with grantor and validity, which is why
                                ' the checked state and tag must be set before this call.
                                SetNode(nd)

                            End If

                            rsTemp.MoveNext()

                        End While

                        rsTemp.Close()
                    Else
                        sSQL = "SELECT    " & _
                                " UZIVATELE_Opravneni_Seznam.ID, " & _
                              "  UZIVATELE_Opravneni_Seznam.ID_Parent, " & _
                              "  UZIVATELE_Opravneni_Seznam.Is_Label, " & _
                              "  UZIVATELE_Opravneni_Seznam.Nazev, " & _
                              "  UZIVATELE_Opravneni_Seznam.ID_Level, " & _
                              " Prava_User.ID_Pridelil , " & _
                              "Prava_User.OmezitPlatnost , " & _
                              "Prava_User.PlatnostOd , " & _
                              "Prava_User.PlatnostDo , " & _
                              "Prava_User.Popis , " & _
                              "UPD.Pridelil , " & _
                              " " & _
                              "isnull(Prava_CurrentGroup.ID, -1) AS CGroup, " & _
                              "isnull(Prava_CurrentUser.ID, -1) AS CUser, " & _
                              "isnull(Prava_Group.ID, -1) AS EGroup, " & _
                              "isnull(Prava_User.ID, -1) AS EUser" & _
                              " FROM          " & _
                              " UZIVATELE_Opravneni_Seznam " & _
                              " LEFT OUTER JOIN " & _
                              " (SELECT * from UZIVATELE_Opravneni WHERE ID_Uzivatel=" & CurrentConnection.mdCurrent.User.IDGroup & ") Prava_CurrentGroup " & _
                              " ON UZIVATELE_Opravneni_Seznam.ID = Prava_CurrentGroup.ID_Opravneni " & _
                              " LEFT OUTER JOIN " & _
                              " (SELECT * from UZIVATELE_Opravneni WHERE ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ") Prava_CurrentUser" & _
                              " ON UZIVATELE_Opravneni_Seznam.ID = Prava_CurrentUser.ID_Opravneni " & _
                              " LEFT OUTER JOIN " & _
                              " (SELECT * from UZIVATELE_Opravneni WHERE ID_Uzivatel=" & iIDSkupina & ") Prava_Group " & _
                              " ON UZIVATELE_Opravneni_Seznam.ID = Prava_Group.ID_Opravneni " & _
                              " LEFT OUTER JOIN " & _
                              " (SELECT * from UZIVATELE_Opravneni WHERE ID_Uzivatel=" & iIDUcet & ") Prava_User " & _
                              " ON UZIVATELE_Opravneni_Seznam.ID = Prava_User.ID_Opravneni " & _
                              " LEFT JOIN " & _
                              " (SELECT ID as ID_Pridelil, LTrim(Titul_Pred + ' ' + Jmeno + ' ' + Prijmeni + ' ' + Titul_Za) as Pridelil FROM UZIVATELE ) UPD" & _
                              " ON UPD.ID_Pridelil = Prava_User.ID_Pridelil " & _
                              " where ID_Level=" & iUroven
                        rsTemp.Open(sSQL, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                        While Not rsTemp.EOF

                            ' The parent key is the trimmed ID_Parent text; if that parent was not
                            ' loaded at an earlier level, GetNodeByKey returns Nothing and the
                            ' load stops in the Catch.
                            nd = Tree.GetNodeByKey(Trim(rsTemp.Fields("ID_Parent").Value & "")).Nodes.Add( _
                                                                    rsTemp.Fields("ID").Value, _
                                                                    "(" & Format(rsTemp.Fields("ID").Value, "#000") & ") - " & _
                                                                    rsTemp.Fields("Nazev").Value)

                            If Val(rsTemp.Fields("Is_Label").Value & "") = 1 Then

                                nd.LeftImages.Add(My.Resources.Zamek_16)
                                nd.Override.NodeAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                                nd.Override.NodeAppearance.FontData.Name = "Arial"

                            Else

                                nd.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox

                                If Not (Val(rsTemp.Fields("CGroup").Value & "") = -1) Or _
                                    Not (Val(rsTemp.Fields("CUser").Value & "") = -1) Or _
                                    CurrentConnection.mdCurrent.User.IsSupervisor Then
                                    ' rodicovska skupina po kliknuti oznaci vsechny potomky, lze ovlivnit jen vasi prava, ktere mate u rodice
                                    nd.Enabled = True

                                Else
                                    ' jste mene privilegovany nez vaše skupina, pravo nelze zmenit ani pokud je nemate a je zedy nemuzete priradit
                                    nd.Enabled = False

                                End If

                                If Val(rsTemp.Fields("EUser").Value & "") <> -1 Then

                                    nd.CheckedState = System.Windows.Forms.CheckState.Checked

                                End If

                                If Val(rsTemp.Fields("EGroup").Value & "") <> -1 Then

                                    nd.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBoxTriState
                                    nd.LeftImages.Add(My.Resources.Spell_16)
                                    nd.Override.NodeAppearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
                                    nd.Override.NodeAppearance.ForeColor = Color.Gray

                                End If

                                If Val(rsTemp.Fields("OmezitPlatnost").Value & "") = 1 Then

                                    nd.LeftImages.Add(My.Resources.ChronoSync_16)

                                End If

                            End If

                            ' At deeper levels every row, label rows included, gets a tag and goes
                            ' into cTree; a label's tag has JeDodatecnePravo False because its
                            ' style stays at the default.
                            Dim RS As RightSetting = Nothing

                            RS.ID = rsTemp.Fields("ID").Value
                            RS.Nazev = Trim(rsTemp.Fields("Nazev").Value & "")

                            If DateTime.mdDateTime.IsDateTime(rsTemp.Fields("PlatnostDo").Value) Then
                                RS.platnostDo = CType(rsTemp.Fields("PlatnostDo").Value, Date)
                            End If

                            If DateTime.mdDateTime.IsDateTime(rsTemp.Fields("PlatnostOd").Value) Then
                                RS.PlatnostOd = CType(rsTemp.Fields("PlatnostOd").Value, Date)
                            End If

                            RS.IDPridelil = Val(rsTemp.Fields("ID_Pridelil").Value & "")
                            RS.Pridelil = Trim(rsTemp.Fields("Pridelil").Value & "")

                            If Val(rsTemp.Fields("OmezitPlatnost").Value & "") = 1 Then
                                RS.OmezenaPlatnost = True
                            Else
                                RS.OmezenaPlatnost = False
                            End If

                            ' For labels and tri-state nodes this gives False, so SetNode and the
                            ' panel handlers leave them unchanged.
                            RS.JeDodatecnePravo = If(nd.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox, True, False)

                            nd.Tag = RS

                            cTree.Add(nd, nd.Key)

                            SetNode(nd)

                            rsTemp.MoveNext()

                        End While

                        rsTemp.Close()

                    End If

                Next

                rsTemp = Nothing

            Catch ex As Exception

                ' Any error, including a missing parent node or a failed query, is reported with
                ' this method's name, and the tree keeps the nodes added so far.
                NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)

            End Try

            ' Called with no arguments after the Try, so the progress display is cleared whether
            ' the load succeeded or not.
            Core.NETCore.UserInterface.MainForm.GetNew.RaiseProgress()

        End Sub
        ''' <summary>
        ''' Funkce vrati pocet urovni ve stromu
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function GetPocetUrovni() As Integer
            Dim rs As ADODB.Recordset

            rs = New ADODB.Recordset

            ' Counts distinct levels by grouping ID_Level in a derived table and counting its
            ' rows; for levels 1, 1, 2, 3 the result is 3.
            rs.Open("SELECT count(ID_Level) as cid from " & _
                    "(SELECT ID_Level from UZIVATELE_Opravneni_Seznam GROUP BY ID_Level) " & _
                    "DTBLX  ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            ' COUNT returns a row even on an empty table, giving 0 and so no levels loaded; the
            ' fallback of 1 applies only if no row comes back at all.
            If Not rs.EOF Then
                GetPocetUrovni = Val(rs.Fields("cid").Value & "")
            Else
                GetPocetUrovni = 1
            End If
            rs.Close()
            rs = Nothing
        End Function

        ''' <summary>
        ''' Funkce overi zda uzel oprávnění ma nebo nema potomky
        ''' </summary>
        ''' <param name="ID">ID oprávnění</param>
        ''' <returns>Vrací vždy true pokud má oprávnění potomky jinak false</returns>
        ''' <remarks></remarks>
        Private Function HasChild(ByVal ID As Integer) As Boolean
            Dim rs As ADODB.Recordset

            rs = New ADODB.Recordset

            ' Any row whose ID_Parent equals the given ID means the right has at least one child.
            rs.Open("SELECT * from UZIVATELE_Opravneni_Seznam where ID_Parent=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If Not rs.EOF Then
                HasChild = True
            Else
                HasChild = False
            End If
            rs.Close()
            rs = Nothing
        End Function


        ''' <summary>
        ''' Funkce slouzi pro ulozeni vybraneho uzivatel oprávnění do databáze
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub Ulozit_Opravneni()
            ' Walks the nodes in cTree and makes the table match the tree for the edited account:
            ' checked plain check boxes get a row with the tag's grantor and validity, and every
            ' other node has its row deleted.
            Dim i As Integer
            Dim rs As ADODB.Recordset

            Dim RO As RightSetting
            Dim RN As RightSetting

            Try

                rs = New ADODB.Recordset

                ' Collection items are 1-based, so the loop runs from 1 to Count and visits nodes
                ' in the order they were loaded.
                For i = 1 To cTree.Count

                    ' Tri-state nodes (rights held by the group) and deeper label nodes fall to
                    ' the Else branch and are deleted for the account, so only rights the group
                    ' does not hold are stored per account.
                    If cTree.Item(i).Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox Then

                        If cTree.Item(i).CheckedState = System.Windows.Forms.CheckState.Checked Then

                            ' The right's ID comes from the node key through Val, for example key
                            ' "42" gives ID 42.
                            rs.Open("SELECT * from UZIVATELE_Opravneni where ID_Uzivatel=" & iIDUcet & " AND ID_Opravneni=" & Val(cTree.Item(i).Key), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                            ' No existing row means a new one is created; otherwise the open row
                            ' is updated in place.
                            If rs.EOF Then

                                rs.Close()

                                ' Opens the row with a freshly created ID and fills it only if
                                ' that row exists; if the select returns nothing, no data is
                                ' written for this right.
                                rs.Open("SELECT * from UZIVATELE_Opravneni where ID=" & Database.NewID("UZIVATELE_Opravneni"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                                If Not rs.EOF Then

                                    rs.Fields("ID_Uzivatel").Value = iIDUcet
                                    rs.Fields("ID_Opravneni").Value = Val(cTree.Item(i).Key)

                                    RO = CType(cTree.Item(i).Tag, RightSetting)

                                    rs.Fields("ID_Pridelil").Value = RO.IDPridelil
                                    rs.Fields("PlatnostOd").Value = RO.PlatnostOd
                                    rs.Fields("PlatnostDo").Value = RO.platnostDo
                                    If RO.OmezenaPlatnost Then
                                        rs.Fields("OmezitPlatnost").Value = 1
                                    Else
                                        rs.Fields("OmezitPlatnost").Value = 0
                                    End If
                                    rs.Update()

                                End If

                            Else

                                ' The tag already holds the grantor and dates set by
                                ' Tree_AfterCheck or kept from the load, so an unchanged right is
                                ' rewritten with its loaded values.
                                RN = CType(cTree.Item(i).Tag, RightSetting)

                                rs.Fields("ID_Pridelil").Value = RN.IDPridelil
                                rs.Fields("PlatnostOd").Value = RN.PlatnostOd
                                rs.Fields("PlatnostDo").Value = RN.platnostDo
                                If RN.OmezenaPlatnost Then
                                    rs.Fields("OmezitPlatnost").Value = 1
                                Else
                                    rs.Fields("OmezitPlatnost").Value = 0
                                End If
                                rs.Update()

                            End If

                            rs.Close()

                        Else

                            ' An unchecked plain check box removes the account's row; if there is
                            ' none, the delete simply affects no rows.
                            rs.Open("DELETE UZIVATELE_Opravneni where ID_Uzivatel=" & iIDUcet & " AND ID_Opravneni=" & Val(cTree.Item(i).Key), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                        End If

                    Else

                        rs.Open("DELETE UZIVATELE_Opravneni where ID_Uzivatel=" & iIDUcet & " AND ID_Opravneni=" & Val(cTree.Item(i).Key), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                    End If

                Next

            Catch ex As Exception

                ' Any error stops the loop and shows the message, so rights after the failing node
                ' are not saved while earlier ones remain written.
                MsgBox(Err.Description)

            End Try

        End Sub

#End Region

#Region "CONSTRUCTOR AND DESTRUCTOR"

        Public Sub New()
            MyBase.New()

            ' This call is required by the Windows Form Designer.
            InitializeComponent()

        End Sub

#End Region

#Region "EVENT HANDLERS"

        'Event Handler 
        Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

            ' Tool keys are matched as exact strings, so a renamed tool no longer reaches its
            ' branch.
            Select Case e.Tool.Key

                Case "SelAll"

                Case "SelNone"

                Case "Colapse"
                    Tree.CollapseAll()
                Case "Expand"
                    ' Only nodes that have children are expanded.
                    Tree.ExpandAll(Infragistics.Win.UltraWinTree.ExpandAllType.OnlyNodesWithChildren)
                Case "Search"
                    Search()

            End Select
        End Sub

        ''' <summary>
        ''' Funkce vyhleda v editor stromu oprávnění podle zadaného čísla
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub Search()
            ' An empty or blank search box does nothing.
            If Not Trim(CType(UltraToolbarsManager1.Tools("txtFind"), TextBoxTool).Text) = "" Then

                Dim ID As String
                Dim node As Infragistics.Win.UltraWinTree.UltraTreeNode

                ' The text goes through Val and back to a string, so "042" or "42abc" both search
                ' for key "42"; text that does not start with a digit gives "0".
                ID = Val(CType(UltraToolbarsManager1.Tools("txtFind"), TextBoxTool).Text)

                ' Searches depth first, checking each node before its children, and stops at the
                ' first top-level match by expanding, selecting and scrolling to it.
                For Each node In Tree.Nodes

                    If node.Key = ID Then

                        node.Expanded = True
                        node.Selected = True
                        node.BringIntoView()
                        Exit Sub

                    End If

                    ' SearchSubNodes returns nothing, so after a match in a subtree the loop still
                    ' goes on to the next top-level node.
                    If node.HasNodes Then

                        SearchSubNodes(ID, node.Nodes)

                    End If

                Next

            End If
        End Sub

        ''' <summary>
        ''' Funkce prohleda všechny podřízené uzle
        ''' </summary>
        ''' <param name="key"></param>
        ''' <param name="nodes">Kolekce podřízených uzlů</param>
        ''' <remarks></remarks>
        Private Sub SearchSubNodes(ByVal key As String, ByVal nodes As Infragistics.Win.UltraWinTree.TreeNodesCollection)
            Dim node As Infragistics.Win.UltraWinTree.UltraTreeNode

            ' The same depth-first test as Search, applied to one level of child nodes and
            ' recursing into any node that has children.
            For Each node In nodes

                If node.Key = key Then
                    node.Expanded = True
                    node.Selected = True
                    node.BringIntoView()
                    Exit Sub
                End If

                If node.HasNodes Then
                    SearchSubNodes(key, node.Nodes)
                End If

            Next
        End Sub

        ''' <summary>
        ''' Funkce vyvola udalos kliknutu v editor stromu
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub Tree_AfterCheck(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs) Handles Tree.AfterCheck

            Dim ND As Infragistics.Win.UltraWinTree.UltraTreeNode
            Dim RS As RightSetting
            Dim RST As RightSetting
            Dim FND As Infragistics.Win.UltraWinTree.UltraTreeNode

            ' Without both the account and the group ID, checking only toggles the box and leaves
            ' tag and text unchanged.
            If iIDSkupina = -1 Or iIDUcet = -1 Then
                Exit Sub
            End If

            ' Tri-state and label nodes are skipped, so only additional rights get their grantor
            ' and dates stamped.
            If e.TreeNode.Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox Then

                If e.TreeNode.CheckedState = System.Windows.Forms.CheckState.Checked Then

                    ND = e.TreeNode

                    ' Works on a copy of the tag and writes it back below, because the tag holds a
                    ' structure value.
                    RS = CType(ND.Tag, RightSetting)

                    ' Checking records the logged-in user as grantor and the server's current time
                    ' as the start of validity.
                    RS.IDPridelil = CurrentConnection.mdCurrent.User.ID
                    RS.Pridelil = CurrentConnection.mdCurrent.User.UserName
                    RS.PlatnostOd = DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                    ' An unset end date (the Date default) is set to now, giving the date field a
                    ' value; an end date already set is kept.
                    If RS.platnostDo = Nothing Then
                        RS.platnostDo = DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                    End If

                    ND.Tag = RS

                Else

                    ' Unchecking clears the grantor to -1 with an empty name and resets the start
                    ' date, but keeps the end date and the limited-validity flag for a later
                    ' re-check.
                    FND = e.TreeNode

                    RST = CType(FND.Tag, RightSetting)

                    RST.IDPridelil = -1
                    RST.Pridelil = ""
                    RST.PlatnostOd = Nothing

                    FND.Tag = RST

                End If

                ' Selecting the node makes the panel follow the box just clicked.
                e.TreeNode.Selected = True

                ' NacistInfo runs again after the select so the panel reflects the changed checked
                ' state.
                NacistInfo()

                ' SetNode redraws the text, adding the grantor when checked or dropping it when
                ' unchecked.
                SetNode(e.TreeNode)

            End If

        End Sub

        Private Sub Tree_AfterSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs) Handles Tree.AfterSelect
            ' Any selection change refreshes the panel and the labels for the new node.
            NacistInfo()
        End Sub
        ''' <summary>
        ''' Funkce nacte informace o zaskrtnutých oprávnění, do které se vykresluje sekce v editor stromu
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub NacistInfo()
            Dim rs As ADODB.Recordset
            Dim tnd As Infragistics.Win.UltraWinTree.UltraTreeNode
            Dim RT As RightSetting

            ' Without both IDs, the panel and labels are not refreshed at all.
            If iIDSkupina = -1 Or iIDUcet = -1 Then
                Exit Sub
            End If

            Try

                ' The validity panel is shown only for one selected plain check box that is
                ' checked; labels, tri-state nodes and unchecked rights hide it.
                If Tree.SelectedNodes.Count = 0 Then
                    pnPrava.Visible = False
                ElseIf Not Tree.SelectedNodes(0).Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox Then
                    pnPrava.Visible = False
                Else
                    If Not (Tree.SelectedNodes(0).CheckedState = System.Windows.Forms.CheckState.Checked) Or _
                        Not (Tree.SelectedNodes(0).Override.NodeStyle = Infragistics.Win.UltraWinTree.NodeStyle.CheckBox) Then
                        pnPrava.Visible = False
                    Else
                        pnPrava.Visible = True

                        tnd = Tree.SelectedNodes(0)

                        ' Filling the panel from the tag can raise the checkbox and date change
                        ' handlers, which store the shown values back into the same tag.
                        RT = CType(tnd.Tag, RightSetting)

                        If RT.JeDodatecnePravo Then

                            ChkOmezenaPlatnost.Checked = RT.OmezenaPlatnost
                            ' When the end date is not a date, the field shows the server's
                            ' current time instead.
                            If DateTime.mdDateTime.IsDateTime(RT.platnostDo) Then
                                DTPlatneDo.Value = RT.platnostDo
                            Else
                                DTPlatneDo.Value = DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                            End If

                        End If

                    End If
                End If

                ' The labels below are filled for any selected node, labels and tri-state nodes
                ' included, even when the panel is hidden.
                If Tree.SelectedNodes.Count = 0 Then
                    Exit Sub
                End If

                rs = New ADODB.Recordset

                ' The ID comes from the node key through Val and is read fresh from the rights
                ' list for each selection.
                rs.Open("SELECT * from UZIVATELE_Opravneni_Seznam where ID=" & Val(Tree.SelectedNodes(0).Key), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If Not rs.EOF Then
                    ' The code is padded to four digits here, so ID 7 shows as "0007", while node
                    ' texts use three.
                    Me.LblKod.Text = Format(rs.Fields("ID").Value, "#0000")
                    Me.LblLevel.Text = rs.Fields("ID_Level").Value
                    Me.LblNazev.Text = Trim(rs.Fields("Nazev").Value & "")
                    Me.LblPopis.Text = Trim(rs.Fields("Popis").Value & "")
                End If
                rs.Close()
                rs = Nothing

            Catch ex As Exception

                NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)

            End Try
        End Sub
        ''' <summary>
        ''' Funkce zajistuje omezenou platnosti jednotlivého oprávnění
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub ChkOmezenaPlatnost_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkOmezenaPlatnost.CheckedChanged

            Dim RS As RightSetting

            ' Does nothing without both IDs or a selected node.
            If iIDSkupina = -1 Or iIDUcet = -1 Then
                Exit Sub
            End If

            If Tree.SelectedNodes.Count = 0 Then
                Exit Sub
            End If

            RS = CType(Tree.SelectedNodes(0).Tag, RightSetting)

            ' Only plain check boxes may carry limited validity; for others the checkbox changes
            ' but the tag and date field stay as they were.
            If Not RS.JeDodatecnePravo Then
                Exit Sub
            End If

            RS.OmezenaPlatnost = ChkOmezenaPlatnost.Checked
            ' The end date can be edited only while validity is limited.
            DTPlatneDo.Enabled = ChkOmezenaPlatnost.Checked

            ' Writes the changed copy back, since the tag holds a structure value.
            Tree.SelectedNodes(0).Tag = RS

            ' Redraws the text, so a checked right shows or drops its end date at once.
            SetNode(Tree.SelectedNodes(0))

        End Sub
        ''' <summary>
        ''' Funkce zajistuje platnost jednotlivého oprávnění
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub DTPlatneDo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPlatneDo.ValueChanged

            Dim RS As RightSetting

            If iIDSkupina = -1 Or iIDUcet = -1 Then
                Exit Sub
            End If

            If Tree.SelectedNodes.Count = 0 Then
                Exit Sub
            End If

            ' Reads the selected node's tag; labels and tri-state nodes are left unchanged.
            RS = CType(Tree.SelectedNodes(0).Tag, RightSetting)

            If Not RS.JeDodatecnePravo Then
                Exit Sub
            End If

            ' The new end date is kept in the tag only; it reaches the database when
            ' Ulozit_Opravneni runs.
            RS.platnostDo = DTPlatneDo.Value

            Tree.SelectedNodes(0).Tag = RS

            SetNode(Tree.SelectedNodes(0))

        End Sub
        ''' <summary>
        ''' Funkce slouzi pro nastaveni konkretního uzlu
        ''' </summary>
        ''' <param name="nd"></param>
        ''' <remarks></remarks>
        Private Sub SetNode(ByVal nd As Infragistics.Win.UltraWinTree.UltraTreeNode)
            Dim RS As RightSetting

            ' During a load with only an account ID this returns at once, so the loaded texts keep
            ' the plain "(ID) - name" form.
            If iIDSkupina = -1 Or iIDUcet = -1 Then
                Exit Sub
            End If

            Try

                If nd Is Nothing Then
                    Exit Sub
                End If

                ' A node without a tag yields a default RightSetting, whose JeDodatecnePravo is
                ' False, so the method exits below.
                RS = CType(nd.Tag, RightSetting)

                ' Nodes that are not plain check boxes keep their current text and images.
                If Not RS.JeDodatecnePravo Then
                    Exit Sub
                End If

                ' For plain check boxes all left images are removed. Only the ChronoSync icon
                ' is added back, for a checked right with limited validity.
                nd.LeftImages.Clear()

                ' A checked right shows its grantor; with limited validity the end date is also
                ' shown, for example "(007) - name (<until text>date, <granted text>grantor)".
                If nd.CheckedState = System.Windows.Forms.CheckState.Checked Then

                    If RS.OmezenaPlatnost Then

                        nd.Text = "(" & Format(RS.ID, "#000") & ") - " & RS.Nazev & " (" & Translator.LocalizedStringByKey("<LS:1930#>") & RS.platnostDo & _
                                  ", " & Translator.LocalizedStringByKey("<LS:1931#>") & RS.Pridelil & ")"
                        nd.LeftImages.Add(My.Resources.ChronoSync_16)

                    Else

                        nd.Text = "(" & Format(RS.ID, "#000") & ") - " & RS.Nazev & " (" & Translator.LocalizedStringByKey("<LS:1931#>") & RS.Pridelil & ")"

                    End If

                Else

                    ' An unchecked right returns to the plain form used at load time, for example
                    ' "(007) - name".
                    nd.Text = "(" & Format(RS.ID, "#000") & ") - " & RS.Nazev

                End If

            Catch ex As Exception

                ' Errors in redrawing are reported with this method's name, and the node keeps
                ' whatever text and images it had by then.
                NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)

            End Try

        End Sub

#End Region

    End Class
End Namespace
