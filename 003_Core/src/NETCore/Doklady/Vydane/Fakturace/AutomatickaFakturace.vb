' Shows the options form modally. On OK it returns the form's AFs; any other result returns the
' AFSetting passed in. The form is disposed either way.
Namespace NETCore.Doklady.Vydane.Fakturace
Public Class AutomatickaFakturace
    Public Shared Function ShowAFDialog(ByVal AFs As AFSetting) As AFSetting
        Using volby As New frmFakturace_Automaticka_Volby(AFs)
            If volby.ShowDialog = DialogResult.OK Then
                Return volby.AFs
            Else
                Return AFs
            End If
        End Using
    End Function
End Class
End Namespace
