' Tests of 003 Core's TecDoc catalogue jobs, through Core's own classes against the TecDoc
' stand-in (stubs/TecDoc; address from env IXLEZA_TECDOC, default http://127.0.0.1:14490/) and the SQL Server
' stand-in (env IXLEZA_SQL, IXLEZA_SQL_DB; login IXLEZA_SQL_USER / IXLEZA_SQL_PWD, default sa / sa). The
' expected answers follow from stubs/TecDoc/catalog.xml: provider 21900, language cs, country CZ.
Imports Xunit
Imports Core
Imports Core.NETCore
Imports Core.Setting

Namespace Tests

    Public Class TecDocTests

        Private Shared ReadOnly Lock As New Object
        Private Shared Connected As Boolean = False

        ''' <summary>Connects Core to the SQL stand-in and points the TecDoc settings at the catalogue stand-in.</summary>
        Private Shared Sub Connect()
            StockTests.Connect()
            SyncLock Lock
                If Connected Then Return
                Dim Url As String = If(Environment.GetEnvironmentVariable("IXLEZA_TECDOC"), "http://127.0.0.1:14490/")
                ' The jobs report a failed call in a message box, so the stand-in is checked here first.
                Using wc As New System.Net.WebClient
                    Assert.Contains("TecDoc stand-in", wc.DownloadString(Url))
                End Using
                SettingForTecDoc.IxlezaCustomURL = Url
                SettingForTecDoc.Provider = "21900"
                SettingForTecDoc.Lang = "cs"
                SettingForTecDoc.CountryGroup = "CZ"
                SettingForTecDoc.ActiveTecDocAccessViaEshop = False
                Connected = True
            End SyncLock
        End Sub

        Private Shared Function Manufacturers(ByVal Typ As Integer) As String
            Dim names As New List(Of String)
            Dim cmd As New SqlClient.SqlCommand("SELECT ManuID, ManuName FROM TecDoc_VehicleManufacturers WHERE Typ=" & Typ, Database.Connection)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            Do While dr.Read
                names.Add(Trim(dr.Item("ManuName") & "") & "=" & dr.Item("ManuID"))
            Loop
            Database.Close(dr, cmd)
            names.Sort(StringComparer.Ordinal)
            Return String.Join(", ", names)
        End Function

        <Fact>
        Public Sub VehicleManufacturersUpdateStoresTheFavouredManufacturersOfBothVehicleTypes()
            Connect()
            NETCore.TecDoc.VehicleManufacturers.Update()
            ' passenger cars sold in CZ (not AUDI: no model for CZ, not LADA: not favoured, not HOLDEN: AU only)
            Assert.Equal("DACIA=1820, FORD=36, MERCEDES-BENZ=74, RENAULT=93, VW=121, ŠKODA=106", Manufacturers(1))
            ' commercial vehicles (not FORD: Transit not favoured, not TATRA: not favoured)
            Assert.Equal("DAF=556, IVECO=572, MAN=552, MERCEDES-BENZ=74, RENAULT=93, VW=121", Manufacturers(2))

            ' a second run replaces the list instead of adding to it
            NETCore.TecDoc.VehicleManufacturers.Update()
            Dim cmd As New SqlClient.SqlCommand("SELECT count(*) FROM TecDoc_VehicleManufacturers", Database.Connection)
            Assert.Equal(12, CInt(cmd.ExecuteScalar()))
            Database.Close(cmd)
        End Sub

        <Fact>
        Public Sub VehicleSelectionFallsBackToTheFullListWhenNoVehicleIsFavoured()
            Connect()
            Dim t As New NETCore.TecDoc.TecDoc
            ' OCTAVIA (1U2): the favoured vehicles only
            Dim r = t.getVehicleSimplifiedSelection4(1, 106, 5001, False)
            Assert.Equal({10002, 10001}, r.data.array.Select(Function(v) v.carId).ToArray())
            Assert.Equal("1.9 TDI", r.data.array(1).carName)
            ' FELICIA I (6U1) has no favoured vehicle: the job asks again for every vehicle
            r = t.getVehicleSimplifiedSelection4(1, 106, 5003, False)
            Assert.Equal({10021}, r.data.array.Select(Function(v) v.carId).ToArray())
        End Sub

        <Fact>
        Public Sub ModelsOfAManufacturerAndNothingForALanguageTheCatalogueDoesNotKnow()
            Connect()
            Dim t As New NETCore.TecDoc.TecDoc
            ' MERCEDES-BENZ commercial vehicles sold in CZ: the SPRINTER (the ACTROS is sold in DE and AT only)
            Dim r = t.getVehicleModels2(74, 2, False)
            Assert.Equal({5202}, r.data.array.Select(Function(m) m.modelId).ToArray())
            Assert.Equal("SPRINTER 3,5-t (906)", r.data.array(0).modelname)

            ' A language the catalogue does not know: the service refuses it, and the job gives Nothing. The user
            ' of a host without windows (Events) gets the error as a private event instead of a message box.
            Dim usr = CurrentConnection.mdCurrent.User
            Try
                CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(1, 2, 1, "Správce", "Administratori", True, "admin", 0, 99, Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Events, New Microsoft.VisualBasic.Collection)
                SettingForTecDoc.Lang = "xx"
                Assert.Null(t.getVehicleModels2(74, 2, False))
            Finally
                SettingForTecDoc.Lang = "cs"
                CurrentConnection.mdCurrent.User = usr
            End Try
        End Sub

    End Class

End Namespace
