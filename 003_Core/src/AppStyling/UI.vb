' Fills style pickers from the .isl files in the Styles folder under the current directory, and
' applies a chosen file through the Infragistics StyleManager. Both GetStyleList overloads follow
' the same steps: a default entry goes first, then one entry for each file that Dir finds, then
' the entry matching the current connection's AppStyle is marked. ApplyStyle looks for its path
' under Styles and then under the parent's Styles. If neither file exists it resets the style
' instead. It shows a task panel only while the system is online.
Imports Infragistics.Win.AppStyling
Imports Infragistics.Win.AppStyling.Runtime
Namespace AppStyling
Public Class UI


    ''' <summary>
    ''' Each entry's data value is its full path and its display text is its file name. The leading
    ''' "_" entry has a localized caption. The first entry whose text or value equals AppStyle is
    ''' selected and the method returns. With no match, SelectedIndex is not set.
    ''' </summary>
    Public Shared Sub GetStyleList(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor)
        Try
            Dim I As Integer

            cbo.Items.Clear()
            cbo.Items.Add("_", Translator.LocalizedStringByKey("<LS:1010#>"))

            Dim AppStylePath = My.Computer.FileSystem.CurrentDirectory & "\Styles\"
            Dim Directory As String
            ' Dir with a pattern starts a new enumeration. Each later Dir() with no argument
            ' returns the next match and finally an empty string, which ends the loop.
            Directory = Dir(AppStylePath & "*.isl", FileAttribute.Normal)
            Do Until Directory = ""
                If (GetAttr(AppStylePath & Directory) And FileAttribute.Normal) = FileAttribute.Normal Then
                    cbo.Items.Add(AppStylePath & Directory, Directory)
                End If
                Directory = Dir()
            Loop

            For I = 0 To cbo.Items.Count - 1
                ' For example, if AppStyle is "Blue.isl", the entry with display text Blue.isl
                ' matches. An AppStyle holding the full path matches on the data value instead.
                If cbo.Items(I).DisplayText = CurrentConnection.mdCurrent.AppStyle Or cbo.Items(I).DataValue = CurrentConnection.mdCurrent.AppStyle Then
                    cbo.SelectedIndex = I
                    Exit Sub
                End If
            Next

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub
    ''' <summary>
    ''' Same list as a popup menu. Any exception here is reported, and a failure may leave the menu
    ''' partly built.
    ''' </summary>
    Public Shared Sub GetStyleList(ByVal Menu As Infragistics.Win.UltraWinToolbars.PopupMenuTool)
        Try
            Dim I As Integer
            Dim F As String
            Dim tt As Infragistics.Win.UltraWinToolbars.ButtonTool
            Menu.Tools.Clear()
            ' A tool must exist in the ToolbarsManager before Menu.Tools.AddTool can place it by
            ' key. The default tool is therefore registered once, and later calls find it with
            ' Exists.
            tt = New Infragistics.Win.UltraWinToolbars.ButtonTool("_STYLE")
            tt.SharedProps.Caption = Translator.LocalizedStringByKey("<LS:1010#>")
            tt.Tag = "_"
            If Not Menu.ToolbarsManager.Tools.Exists("_STYLE") Then Menu.ToolbarsManager.Tools.Add(tt)
            Menu.Tools.AddTool("_STYLE")

            Dim AppStylePath As String
            AppStylePath = My.Computer.FileSystem.CurrentDirectory & "\Styles\"

            F = Dir(AppStylePath & "*.isl", FileAttribute.Normal)
            Do While F <> ""
                If (GetAttr(AppStylePath & F) And FileAttribute.Normal) = FileAttribute.Normal Then
                    ' Each file's key is built from its full path plus "_STYLE", so different
                    ' files get different keys. A key left over from an earlier call is found by
                    ' Exists rather than added again. The caption is the bare file name.
                    tt = New Infragistics.Win.UltraWinToolbars.ButtonTool(MdCore.df.STRING_UnicodeFormat(AppStylePath & F, False) & "_STYLE")
                    tt.SharedProps.Caption = F
                    If Not Menu.ToolbarsManager.Tools.Exists(tt.Key) Then Menu.ToolbarsManager.Tools.Add(tt)
                    Menu.Tools.AddTool(MdCore.df.STRING_UnicodeFormat(AppStylePath & F, False) & "_STYLE")
                End If
                F = Dir()
            Loop

            ' Only captions are compared, so an AppStyle holding a full path marks nothing. If
            ' several tools match, the last one sets the menu caption. With no match, the menu
            ' caption keeps its previous text.
            For I = 0 To Menu.Tools.Count - 1
                If Menu.Tools(I).SharedProps.Caption = CurrentConnection.mdCurrent.AppStyle Then
                    Menu.Tools(I).SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]
                    Menu.SharedProps.Caption = Translator.LocalizedStringByKey("<LS:1011#>") & Menu.Tools(I).SharedProps.Caption
                Else
                    Menu.Tools(I).SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[False]
                End If
            Next

        Catch ex As Exception
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub


    Public Shared Sub ApplyStyle(StylePath As String)

        Try
            ' The argument is taken as relative to Styles. For example, "Blue.isl" becomes
            ' Styles\Blue.isl, and ..\Styles\Blue.isl is tried when that file is missing.
            StylePath = "Styles\" & StylePath
            Dim styleManagerRuntime As New AppStylistRuntime


            If Len(StylePath) < 2 Then Exit Sub

            If Not System.IO.File.Exists(StylePath) Then
                If Not System.IO.File.Exists("..\" & StylePath) Then
                    ' The marker "<-->" records that neither file exists. Later it selects Reset
                    ' instead of Load.
                    StylePath = "<-->"
                Else
                    StylePath = "..\" & StylePath
                End If
            Else
                StylePath = StylePath
            End If

            If CoreProperties.CoreState.State = Enums.SystemState.SystemOnline Then NETCore.UserInterface.UI.TaskShow(Nothing, "Vizuální styl", "Vizuální styl", "Probíhá aplikace vizuálního stylu : " & StylePath)

            If StylePath <> "<-->" Then
                Infragistics.Win.AppStyling.StyleManager.Load(StylePath)
                If CoreProperties.CoreState.State = Enums.SystemState.SystemOnline Then
                    ' The runtime object is refreshed from the loaded style only while online.
                    ' Offline, only the StyleManager holds the new style.
                    styleManagerRuntime.LoadFromStyleManager()
                End If
            Else
                Infragistics.Win.AppStyling.StyleManager.Reset()
            End If
        Catch
            MsgBox(Err.Description)
        End Try

        ' This sits outside the Try, so the panel is hidden even after an error message. The early
        ' exit above returns before TaskShow, so no panel is left open.
        If CoreProperties.CoreState.State = Enums.SystemState.SystemOnline Then NETCore.UserInterface.UI.TaskHide()

    End Sub
End Class
End Namespace
