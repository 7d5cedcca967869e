' Application startup first applies an Infragistics style file, then logs in and initialises the
' project, cancelling startup when login fails.
Imports System.IO

Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup

            ' A failed style load is reported and does not skip InitProjectWS.
            Try
                ' Checks the working folder first and the parent folder only as a fallback; if
                ' neither has the file, no style is loaded and nothing is reported.
                If File.Exists("styles\nextisgrid.isl") Then
                    Infragistics.Win.AppStyling.StyleManager.Load("styles\nextisgrid.isl")
                ElseIf File.Exists("..\styles\nextisgrid.isl") Then
                    Infragistics.Win.AppStyling.StyleManager.Load("..\styles\nextisgrid.isl")
                End If
            Catch ex As Exception
                MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod.ToString & vbNewLine & ex.Message.ToString)
            End Try

            Try

                'inicializační moduly....
                If Not ConnectAndLogIn() Then e.Cancel = True : Exit Sub
                ' Reached only after a successful login, because a failed login cancels startup
                ' and exits first.
                InitProjectWS()

            Catch ex As Exception
                ' An exception here is only shown, so startup still continues.
                MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod.ToString & vbNewLine & ex.Message.ToString)
            End Try

        End Sub


    End Class

End Namespace
