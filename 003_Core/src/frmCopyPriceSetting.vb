''' <summary>
''' Copies price settings from one origin partner to a collection of target partners once the user
''' confirms. The constructor stores the origin ID and the target collection and shows the origin's
''' name and the target count. The OK and Storno buttons only set DialogResult and close the form;
''' the copying itself runs in the FormClosing handler, and only when the result is OK. Checkboxes
''' choose which Partner properties, or which discount rows in SYSTEM_Kontakty_Slevy, are copied to
''' each target, and a progress bar and label are updated for each item.
''' </summary>
Public Class frmCopyPriceSetting

    Dim iIDOrigin As Integer = -1
    ''' <summary>
    ''' The constructor replaces this with the caller's collection, so the form works on that same
    ''' collection object.
    ''' </summary>
    Dim iIDs As New Collection

    Public Sub New(ByVal IDOrigin As Integer, ByVal IDsToCopy As Collection)
        InitializeComponent()
        iIDOrigin = IDOrigin
        iIDs = IDsToCopy
        lblCopyFrom.Text = NETCore.Partneri.Partner.Nazev(iIDOrigin)
        ' This label is later reused to show progress while copying.
        lblIdsToCopy.Text = "Celkem " & IDsToCopy.Count & " ke kopírování."
    End Sub

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmCopyPriceSetting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Any other result, including Cancel, closes the form without copying.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then

            pgCopy.Visible = True
            ' Maximum equals the count and the value starts at 1, so the bar is full on the last
            ' item; for example, 4 targets give values 1 to 4.
            pgCopy.Maximum = iIDs.Count
            Dim oCmd As New SqlClient.SqlCommand

            Try

                Dim iCounter As Integer = 1
                ' Each item is converted to Integer, so a non-numeric item throws and the Catch
                ' ends the whole loop.
                For Each iID As Integer In iIDs
                    lblIdsToCopy.Text = "Kopírování " & iCounter & " z " & iIDs.Count
                    pgCopy.Value = iCounter
                    ' DoEvents lets the label and bar repaint while the handler keeps the UI
                    ' thread busy.
                    System.Windows.Forms.Application.DoEvents()

                    ' The origin is skipped if it is among the targets, but the counter still
                    ' advances so progress matches the count.
                    If iID <> iIDOrigin Then

                        If chkKopirovatZpusobVypoctu.Checked = True Then
                            NETCore.Partneri.Partner.CenovyRezim(iID) = NETCore.Partneri.Partner.CenovyRezim(iIDOrigin)
                        End If
                        If chkKopirovatCenHladinu.Checked = True Then
                            NETCore.Partneri.Partner.CenovaHladina(iID) = NETCore.Partneri.Partner.CenovaHladina(iIDOrigin)
                            NETCore.Partneri.Partner.CenovaOblast(iID) = NETCore.Partneri.Partner.CenovaOblast(iIDOrigin)
                        End If
                        If chkKopirovatRefakturaci.Checked = True Then
                            NETCore.Partneri.Partner.Refakturace(iID) = NETCore.Partneri.Partner.Refakturace(iIDOrigin)
                            NETCore.Partneri.Partner.RefakturaceProcenta(iID) = NETCore.Partneri.Partner.RefakturaceProcenta(iIDOrigin)
                        End If
                        If chkKopirovatSlevyMarze.Checked = True Then

                            With oCmd

                                .CommandText = ""
                                .CommandText &= " DECLARE @IDOrigin int ; SET @IDOrigin=" & iIDOrigin
                                .CommandText &= " DECLARE @IDToReplace int ; SET @IDToReplace=" & iID
                                ' The target's existing discount rows are deleted first, so the
                                ' copy replaces them rather than merging with them.
                                .CommandText &= " DELETE SYSTEM_Kontakty_Slevy WHERE ID_Zakaznik = @IDToReplace "

                                ' The identity column numbers the copied rows 1, 2, 3 and so on,
                                ' giving each row an offset for its new ID.
                                .CommandText &= " DECLARE @Temp Table (ID int identity(1,1), ID_Hladina int, ID_Zakaznik int,ID_Dodavatel int, ID_Skupina int, ID_Skupina_Typ int, Rabat_Procenta decimal(19,5), Marze_Procenta Decimal(19,5), Marze_Procenta_Min decimal(19,5),Rabat_Procenta_Min decimal(19,5))"
                                .CommandText &= " INSERT INTO @Temp (ID_Hladina , ID_Zakaznik ,ID_Dodavatel, ID_Skupina , ID_Skupina_Typ , Rabat_Procenta , Marze_Procenta , Marze_Procenta_Min ,Rabat_Procenta_Min )"
                                .CommandText &= " SELECT ID_Hladina , @IDToReplace  ,ID_Dodavatel, ID_Skupina , ID_Skupina_Typ , Rabat_Procenta , Marze_Procenta , Marze_Procenta_Min ,Rabat_Procenta_Min FROM SYSTEM_Kontakty_Slevy where ID_Zakaznik = @IDOrigin "
                                .CommandText &= " INSERT INTO SYSTEM_Kontakty_Slevy (ID, ID_Hladina , ID_Zakaznik , ID_Dodavatel, ID_Skupina , ID_Skupina_Typ , Rabat_Procenta , Marze_Procenta , Marze_Procenta_Min ,Rabat_Procenta_Min )"
                                ' Each new ID is its offset plus one more than the current maximum
                                ' ID: with a maximum of 50, three rows get 52, 53 and 54; with an
                                ' empty table the base is 1, giving 2, 3 and 4.
                                .CommandText &= " SELECT  ID + isnull((SELECT Max(ID) +1 FROM SYSTEM_Kontakty_Slevy),1), ID_Hladina , ID_Zakaznik  ,ID_Dodavatel, ID_Skupina , ID_Skupina_Typ , Rabat_Procenta , Marze_Procenta , Marze_Procenta_Min ,Rabat_Procenta_Min FROM @Temp  "
                                .CommandText &= ""

                                .Connection = NETCore.Database.Connection
                                .ExecuteNonQuery()

                                ' The same command object is reused for the next target.
                                NETCore.Database.Close(oCmd)

                            End With


                        End If


                    End If


                    iCounter += 1
                Next

                MsgBox("Kopírování je hotovo.", MsgBoxStyle.Information)

            Catch ex As Exception
                ' An exception stops processing of any remaining targets.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                NETCore.Database.Close(oCmd)
            End Try

        End If

    End Sub

    Private Sub btnShowPriceSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPriceSetting.Click
        ' Shows the origin partner's price settings through an instance returned by GetNew.
        NETCore.Partneri.Partner.GetNew.ShowPriceSetting(iIDOrigin)
    End Sub

End Class
