Option Explicit On

Namespace Setting
#Region "CLASS SettingForDoprava"
    ''' <summary>
    ''' Třída pro nastavení dopravy
    ''' </summary>
    Public Class SettingForDoprava
        ''' <summary>
        ''' Strukturapro vracení Routing nastavení
        ''' </summary>
        Public Structure DopravaRoutingSettings
            ''' <summary>
            ''' Kód depa, ze kterého se vypravuje svoz
            ''' </summary>
            Public DepoSvoz As String
            ''' <summary>
            ''' Kód aktuální trasy, na kterou je projekt zařazen
            ''' </summary>
            Public TrasaSvoz As String
            ''' <summary>
            ''' Kod země zahájení svozu/startu
            ''' </summary>
            Public DepoSvozKodZeme As String
        End Structure

#Region "Routing"

        ''' <summary>
        ''' Vrací Routing nastavení s daného projektu
        ''' </summary>
        Public Shared ReadOnly Property GetDopravaRoutingSettings(ByVal IDDoprava As Integer) As DopravaRoutingSettings
            Get
                ' Looks up one transport record by ID. If several rows match, only the first one
                ' read is used, in no fixed order.
                Dim iCommand As New SqlClient.SqlCommand("SELECT RT_Depo_Svoz,RT_Trasa_Svoz,RT_Kod_Zeme_Start from DOPRAVA_CIS_SeznamDoprav with (nolock) WHERE ID=" & IDDoprava, NETCore.Database.Connection)
                Dim iDr As SqlClient.SqlDataReader = iCommand.ExecuteReader
                Dim NewSettings As DopravaRoutingSettings

                If iDr.Read Then
                    ' DBNull columns become "" through & "" before Trim.
                    NewSettings.DepoSvoz = Trim(iDr.Item("RT_Depo_Svoz") & "")
                    NewSettings.TrasaSvoz = Trim(iDr.Item("RT_Trasa_Svoz") & "")
                    NewSettings.DepoSvozKodZeme = Trim(iDr.Item("RT_Kod_Zeme_Start") & "")

                Else
                    ' Without this branch the structure's strings would stay Nothing. An unknown
                    ' ID returns three empty strings instead.
                    NewSettings.DepoSvoz = ""
                    NewSettings.TrasaSvoz = ""
                    NewSettings.DepoSvozKodZeme = ""
                End If

                NETCore.Database.Close(iCommand)
                Return NewSettings
            End Get
        End Property
#End Region

    End Class
#End Region
End Namespace
