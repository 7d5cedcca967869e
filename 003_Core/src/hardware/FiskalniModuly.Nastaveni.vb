' Used by its caller (Setting sctlSetFiskalniModul): whether this workstation uses a fiscal module
' and which kind, kept per workstation in FISKALNIMODUL_Navrh (key FISKAL|COMPUTER).
Namespace hardware
    Partial Public Class FiskalniModuly

        Public Enum FiskalType As Integer
            FT_JzN = 0
            FT_FM520 = 1
            FT_FT4000 = 2
        End Enum

        Public Structure FiskalInfo
            Dim FiskalType As FiskalType
            Dim PouzivatFiskalniModul As Boolean
        End Structure

        Public Const FiskalNavrhKey As String = "FISKAL"

        Public Shared Function LoadFiskalSettings() As FiskalInfo
            Dim v = FiskalniNavrhStore.Load(FM520_ParagonNavrhBase.KeyFor(FiskalNavrhKey, ""))
            Dim Info As New FiskalInfo
            Info.FiskalType = CType(FiskalniNavrhStore.GetInt(v, "FiskalType", CInt(FiskalType.FT_FM520)), FiskalType)
            Info.PouzivatFiskalniModul = FiskalniNavrhStore.GetBool(v, "PouzivatFiskalniModul", False)
            Return Info
        End Function

        ''' <summary>A kind outside FiskalType is refused (ArgumentException) before anything is written.</summary>
        Public Shared Sub SaveFiskalSettings(ByVal Info As FiskalInfo)
            If Not [Enum].IsDefined(GetType(FiskalType), Info.FiskalType) Then Throw New ArgumentException("Neznámý typ fiskálního modulu.")
            Dim v As New Dictionary(Of String, String)
            v("FiskalType") = CInt(Info.FiskalType).ToString
            v("PouzivatFiskalniModul") = If(Info.PouzivatFiskalniModul, "1", "0")
            FiskalniNavrhStore.Save(FM520_ParagonNavrhBase.KeyFor(FiskalNavrhKey, ""), v)
        End Sub

        ''' <summary>Lists the module kinds (the value is the FiskalType) and selects Selected.</summary>
        Public Shared Sub FillFiskalTypeCombo(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Selected As FiskalType)
            cbox.Items.Clear()
            cbox.Items.Add(CInt(FiskalType.FT_FM520), "FM520")
            cbox.Items.Add(CInt(FiskalType.FT_FT4000), "FT4000")
            cbox.Items.Add(CInt(FiskalType.FT_JzN), "Jiný (bez nastavení)")
            cbox.SelectedIndex = 0
            For i As Integer = 0 To cbox.Items.Count - 1
                If CInt(cbox.Items(i).DataValue) = CInt(Selected) Then cbox.SelectedIndex = i
            Next
        End Sub

    End Class
End Namespace
