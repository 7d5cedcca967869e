' Shows the modal frmDruhPrijmu, preset with a selected receipt type and a date. It returns the
' user's choice as a NastaveniPrijemky; when the dialog is cancelled, DruhPrijmu is -1 and the
' date is the current time.
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.NETCore.EventsPrivate.Init
Imports Core.NETCore.EventsPrivate.UI
Imports Core.NETCore.EventsPrivate


Namespace NETCore.Sklad
    Public Class UI
        Public Shared Function GetDruhPrijmu(Optional ByVal SelectedID As Integer = -1, Optional ByVal Datum As Object = Nothing) As NastaveniPrijemky
            ' Datum is an Object so it can be omitted; Nothing becomes Now, and any other value
            ' must convert through CDate.
            If Datum Is Nothing Then Datum = Now
            Dim frm As New frmDruhPrijmu(SelectedID, CDate(Datum))
            Dim np As NastaveniPrijemky
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                np.DruhPrijmu = frm.CboDruhPrijmu.SelectedItem.DataValue
                np.DatumPrijmu = frm.DT_Prijemka.Value
            Else
                np.DruhPrijmu = -1
                np.DatumPrijmu = Now
            End If
            frm.Dispose()
            Return np
        End Function
        ''' <summary>
        ''' DruhPrijmu holds -1 when the dialog was not confirmed with OK.
        ''' </summary>
        Public Structure NastaveniPrijemky
            Dim DruhPrijmu As Integer '-1 - Cancel
            Dim DatumPrijmu As Date
        End Structure
    End Class
End Namespace
