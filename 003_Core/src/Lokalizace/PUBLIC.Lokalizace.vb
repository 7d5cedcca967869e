' Replaces the built-in English captions of the Infragistics UltraWinGrid row-filter drop-down,
' the filter dialog and the group-by prompt with translated text. Each caption is looked up
' through Translator.LocalizedStringByKey and registered with the grid's shared resource
' customizer. Only the Czech Republic value of Staty is handled; any other value leaves the grid's
' texts unchanged.
Imports Core.Enums
Namespace Lokalizace




    Public Class UI
#Region "FILTER"

        ''' <summary>
        ''' Registers the translated grid captions when Stat is dfs_CzechRepublic. Each
        ''' SetCustomizedString call overrides one named UltraWinGrid resource string, so grids that
        ''' read these strings after this call show the translated text.
        ''' </summary>
        Public Shared Sub SetLokalizace(ByVal Stat As Core.Enums.Staty)
            ' Staty has no Case Else, so every country other than the Czech Republic returns
            ' without touching any resource string.
            Select Case Stat
                Case Staty.dfs_CzechRepublic
                    ' Entries of the row-filter drop-down list: all, blanks, custom and non-blanks
                    ' items.
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownAllItem", Translator.LocalizedStringByKey("<LS:910#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownBlanksItem", Translator.LocalizedStringByKey("<LS:911#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownCustomItem", Translator.LocalizedStringByKey("<LS:912#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownNonBlanksItem", Translator.LocalizedStringByKey("<LS:913#>"))

                    ' Title prefix and buttons of the custom filter dialog, including the AND/OR
                    ' choice between conditions.
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDialogTitlePrefix", Translator.LocalizedStringByKey("<LS:914#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("FilterDialogAddConditionButtonText", Translator.LocalizedStringByKey("<LS:915#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("FilterDialogDeleteButtonText", Translator.LocalizedStringByKey("<LS:916#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("FilterDialogAndRadioText", Translator.LocalizedStringByKey("<LS:917#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("FilterDialogOrRadioText", Translator.LocalizedStringByKey("<LS:918#>"))

                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("FilterDialogCancelButtonText", Translator.LocalizedStringByKey("<LS:920#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDialogOperandHeaderCaption", Translator.LocalizedStringByKey("<LS:921#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDialogOperatorHeaderCaption", Translator.LocalizedStringByKey("<LS:922#>"))

                    ' Operator names offered in the filter drop-downs and the filter dialog,
                    ' followed by the dialog's blank and empty-text items.
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownContains", Translator.LocalizedStringByKey("<LS:923#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownDoesNotContain", Translator.LocalizedStringByKey("<LS:924#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownEquals", Translator.LocalizedStringByKey("<LS:925#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownGreaterThan", Translator.LocalizedStringByKey("<LS:926#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownGreaterThanOrEqualTo", Translator.LocalizedStringByKey("<LS:927#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownLessThan", Translator.LocalizedStringByKey("<LS:928#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownLessThanOrEqualTo", Translator.LocalizedStringByKey("<LS:929#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownLike", Translator.LocalizedStringByKey("<LS:930#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownNotEquals", Translator.LocalizedStringByKey("<LS:931#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDropDownMatch", Translator.LocalizedStringByKey("<LS:932#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDialogBlanksItem", Translator.LocalizedStringByKey("<LS:933#>"))
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("RowFilterDialogEmptyTextItem", Translator.LocalizedStringByKey("<LS:934#>"))
                    ' Prompt shown in the group-by box when no column has been dragged into it.
                    Infragistics.Win.UltraWinGrid.Resources.Customizer.SetCustomizedString("GroupByBoxDefaultPrompt", Translator.LocalizedStringByKey("<LS:935#>"))

            End Select

        End Sub

#End Region



    End Class


End Namespace
