Imports Core.NETCore.EventsPrivate.UI.UIPrivate
Imports Core.NETCore.EventsPrivate.Enums.PrivateEvent

Namespace NETCore.Sklad
''' <summary>
''' Holds the implementation that Prijemka forwards Open and FastInventaryAdd to. Calls on it are
''' late-bound, so they fail at run time until SetNew has assigned it.
''' </summary>
Public Module IxlezaInterfaceClass_Prijemky
    Public iInterfaceClass As Object = Nothing
End Module

''' <summary>
''' Trida slouzici pro inicializaci prijemky
''' </summary>
''' <remarks></remarks>
Public Class Prijemka
    Implements IxlezaInterface_Prijemky
    ''' <summary>
    ''' Inicializuje a vraci funkcni instanci
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Shared ReadOnly Property [GetNew]() As Prijemka
        Get
            ' Each call returns a new instance, but all instances share the single implementation
            ' in IxlezaInterfaceClass_Prijemky.
            Return New Prijemka
        End Get
    End Property
    ''' <summary>
    ''' Replaces the implementation for all Prijemka instances, including ones already created.
    ''' </summary>
    Shared Sub [SetNew](InterfaceClass As Object)
        IxlezaInterfaceClass_Prijemky.iInterfaceClass = InterfaceClass
    End Sub
    ''' <summary>
    ''' Otevre prijemku
    ''' </summary>
    ''' <param name="ID">ID prijemky</param>
    ''' <returns>Vysledek otevreni</returns>
    ''' <remarks></remarks>
    Public Function Open(ByVal ID As Integer) As Boolean Implements IxlezaInterface_Prijemky.Open
        Return IxlezaInterfaceClass_Prijemky.iInterfaceClass.Open(ID)
    End Function
    ''' <summary>
    ''' Funkce vytvori novou prijemku k danemu skladu. Vezemte v potaz, ze prijemka zacne pod prirazenym skladem uzivatele.
    ''' </summary>
    ''' <param name="IDDodavatel">Kod Dodavatele</param>
    ''' <param name="IDDoklad">Kod dokladu</param>
    ''' <returns>ID nove vytvoreneho dokladu</returns>
    ''' <remarks></remarks>
    Public Shared Function Create(ByVal IDDodavatel As Integer, ByVal IDDoklad As Integer) As Integer
        Dim mdPrijem As UI.NastaveniPrijemky
        ' A DruhPrijmu of -1 means no receipt kind was obtained. Nothing is created and -1 is
        ' returned.
        mdPrijem = UI.GetDruhPrijmu(-1, Nothing)
        If mdPrijem.DruhPrijmu = -1 Then Return -1
        ' The date comes from the receipt settings, not from the caller.
        Return Create(IDDodavatel, IDDoklad, mdPrijem.DruhPrijmu, mdPrijem.DatumPrijmu)
    End Function
    ''' <summary>
    ''' Funkce vytvori novou prijemku k danemu skladu. Vezemte v potaz, ze prijemka zacne pod prirazenym skladem uzivatele.
    ''' </summary>
    ''' <param name="IDDodavatel">Kod Dodavatele</param>
    ''' <param name="IDDoklad">Kod dokladu</param>
    ''' <param name="Datum">Datum prijemky</param>
    ''' <returns>ID nove vytvoreneho dokladu</returns>
    ''' <remarks></remarks>
    Public Shared Function Create(ByVal IDDodavatel As Integer, ByVal IDDoklad As Integer, ByVal Datum As Date) As Integer
        Dim mdPrijem As UI.NastaveniPrijemky
        mdPrijem = UI.GetDruhPrijmu(-1, Datum)
        If mdPrijem.DruhPrijmu = -1 Then Return -1
        ' Datum only seeds GetDruhPrijmu. The DatumPrijmu it returns is what gets stored.
        Return Create(IDDodavatel, IDDoklad, mdPrijem.DruhPrijmu, mdPrijem.DatumPrijmu)
    End Function
    ''' <summary>
    ''' Funkce vytvori novou prijemku k danemu skladu. Vezemte v potaz, ze prijemka zacne pod prirazenym skladem uzivatele.
    ''' </summary>
    ''' <param name="IDDodavatel">Kod Dodavatele</param>
    ''' <param name="IDDoklad">Kod dokladu</param>
    ''' <param name="IDDruhPrijmu">ID druhu prijmu</param>
    ''' <param name="Datum">Datum prijemky</param>
    ''' <returns>ID nove vytvoreneho dokladu</returns>
    ''' <remarks></remarks>
    Public Shared Function Create(ByVal IDDodavatel As Integer, ByVal IDDoklad As Integer, ByVal IDDruhPrijmu As Integer, ByVal Datum As Date) As Integer
        Dim SQL As New SqlClient.SqlCommand
        Dim IDPrijemky As Integer
        Try
            ' The record is filled by an UPDATE on this ID and the affected row count is not
            ' checked. The ID is returned even if no row matched.
            IDPrijemky = NewID("DOKLADY_Prijemky")

            ' Warehouse, cost centre and user come from mdCurrent, not from the parameters.
            ' ID_DruhVydeje is always -1 on a receipt. Cislo is taken from the receipt number
            ' series when the record is created.
            SQL.CommandText = "UPDATE         DOKLADY_Prijemky " & _
                            "SET                ID_Typ=" & CStr(1) & ", " & _
                            "                       Cislo='" & CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_ph_Prijemka) & "', " & _
                            "                       ID_Doklad=" & CStr(IDDoklad) & ", " & _
                            "                       ID_DruhPrijmu=" & CStr(IDDruhPrijmu) & ", " & _
                            "                       ID_DruhVydeje=" & CStr(-1) & ", " & _
                            "                       ID_Sklad=" & CStr(CurrentConnection.mdCurrent.IDSklad) & ", " & _
                            "                       ID_Stredisko=" & CStr(CurrentConnection.mdCurrent.IDStredisko) & ", " & _
                            "                       ID_Dodavatel=" & CStr(IDDodavatel) & ", " & _
                            "                      Datum=" & cSQLDat(Datum) & " , " & _
                            "                       ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & " " & _
                            "WHERE          ID=" & CStr(IDPrijemky)
            SQL.Connection = Database.Connection
            SQL.ExecuteNonQuery()
            Create = IDPrijemky

        Catch ex As Exception
            ' Without a user interface the error is logged through AddEvent, otherwise it is shown
            ' in a message box. Either way -1 is returned.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                AddEvent(_textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return -1
        Finally
            Close(SQL)
        End Try
    End Function
    ''' <summary>
    ''' Provadi fastinventuru. Produkty by mely byt nactene pred spustenim fastinventury a prazdne.
    ''' </summary>
    ''' <param name="IDProdukt">ID produktu</param>
    ''' <returns>True = v poradku, False = chyba</returns>
    ''' <remarks></remarks>
    Public Function FastInventaryAdd(ByVal IDProdukt As Integer) As Boolean Implements IxlezaInterface_Prijemky.FastInventaryAdd
        ' Permission 242 is required. Without it the function returns False and the implementation
        ' is not called.
        If Not Core.Uzivatele.Opravneni.OveritOpravneni(242) Then Exit Function
        Return IxlezaInterfaceClass_Prijemky.iInterfaceClass.FastInventaryAdd(IDProdukt)
    End Function
    ''' <summary>
    ''' Provadi fastinventuru pro danou skupinu. Produkty by mely byt nactene pred spustenim fastinventury a prazdne.
    ''' </summary>
    ''' <param name="IDSkupina">ID skupiny</param>
    ''' <param name="IDDodavatel">ID Dodavatele</param>
    ''' <returns>True = v poradku, False = chyba</returns>
    ''' <remarks></remarks>
    Public Function FastInventaryAdd(ByVal IDSkupina As Integer, ByVal IDDodavatel As Integer) As Boolean Implements IxlezaInterface_Prijemky.FastInventaryAdd
        ' Requires the same permission 242 as the single-product overload.
        If Not Core.Uzivatele.Opravneni.OveritOpravneni(242) Then Exit Function
        Return IxlezaInterfaceClass_Prijemky.iInterfaceClass.FastInventaryAdd(IDSkupina, IDDodavatel)
    End Function
    ''' <summary>
    ''' Vraci Cislo Prijemky
    ''' </summary>
    ''' <param name="ID">ID Prijemky</param>
    ''' <value>Cislo prijemky</value>
    ''' <returns>Cislo prijemky</returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property Cislo(ByVal ID As Integer) As String
        Get
            Dim SQL As New SqlClient.SqlCommand("SELECT Cislo FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & CStr(ID), Connection)
            ' A missing record or a NULL number gives an empty string.
            Cislo = Trim(SQL.ExecuteScalar & "")
            Close(SQL)
        End Get
    End Property
    ''' <summary>
    ''' Vraci datum prijemky
    ''' </summary>
    ''' <param name="ID">Id Prijemky</param>
    ''' <value></value>
    ''' <returns>Datum prijemky</returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property Datum(ByVal ID As Integer) As Date
        Get
            Dim SQL As New SqlClient.SqlCommand("SELECT Datum FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & CStr(ID), Connection)
            ' If no record matches, ExecuteScalar returns Nothing and the property yields the
            ' default Date. A NULL Datum throws an InvalidCastException.
            Datum = SQL.ExecuteScalar
            Close(SQL)
        End Get
    End Property
    ''' <summary>
    ''' Ziska nebo nastavi dodavatele
    ''' </summary>
    ''' <param name="ID">ID Prijemky</param>
    ''' <value>Kod Dodavatele</value>
    ''' <returns>Kod Dodavatele</returns>
    ''' <remarks></remarks>
    Public Shared Property IDDodavatel(ByVal ID As Integer) As Integer
        Get
            Dim SQL As New SqlClient.SqlCommand("SELECT ID_Dodavatel FROM DOKLADY_Prijemky with (nolock) WHERE ID=" & CStr(ID), Database.Connection)
            ' A missing record or a NULL supplier gives 0 through Val.
            IDDodavatel = Val(SQL.ExecuteScalar & "")
            Close(SQL)
        End Get
        Set(ByVal value As Integer)
            ' The ID is not checked, so an unknown ID changes nothing and raises no error.
            Dim SQL As New SqlClient.SqlCommand("UPDATE DOKLADY_Prijemky SET ID_Dodavatel=" & CStr(value) & "  WHERE ID=" & CStr(ID), Database.Connection)
            SQL.ExecuteNonQuery()
            Close(SQL)
        End Set
    End Property
    ''' <summary>
    ''' Ziska nebo nastavi odkaz na doklad
    ''' </summary>
    ''' <param name="ID">ID Prijemky</param>
    ''' <value>Odkaz na doklad</value>
    ''' <returns>Odkaz na doklad</returns>
    ''' <remarks></remarks>
    Public Shared Property IDDoklad(ByVal ID As Integer) As Integer
        Get
            Dim SQL As New SqlClient.SqlCommand("SELECT ID_Doklad FROM DOKLADY_Prijemky WHERE ID=" & CStr(ID), Database.Connection)
            IDDoklad = cSysnum(SQL.ExecuteScalar & "")
            Close(SQL)
        End Get
        Set(ByVal value As Integer)
            Dim SQL As New SqlClient.SqlCommand("UPDATE DOKLADY_Prijemky SET ID_Doklad=" & CStr(value) & " WHERE ID=" & CStr(ID), Database.Connection)
            SQL.ExecuteNonQuery()
            Close(SQL)
        End Set
    End Property
    ''' <summary>
    ''' Ziska IDSklad
    ''' </summary>
    ''' <param name="ID">ID Prijemky</param>
    ''' <value>Kod Skladu</value>
    ''' <returns>Kod Skladu</returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property IDSklad(ByVal ID As Integer) As Integer
        Get
            Dim SQL As New SqlClient.SqlCommand("SELECT ID_Sklad FROM DOKLADY_Prijemky WHERE ID=" & CStr(ID), Database.Connection)
            IDSklad = cSysnum(SQL.ExecuteScalar & "")
            Close(SQL)
        End Get
    End Property


End Class
End Namespace
