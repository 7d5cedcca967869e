' Stores per-partner e-shop display and access settings in columns of the SYSTEM_Kontakty row
' whose ID is the partner, and fills Infragistics combo boxes with the choices for them. Every
' property getter runs one scalar SELECT and turns a NULL or missing value into 0 through Val, so
' each enum falls to its zero member unless the getter maps it elsewhere. Setters write the value
' as a number with an UPDATE on the same row. A getter's result can be passed to the matching
' LoadList_ routine as SelectedID to preselect its item.
Namespace NETCore.Eshop
Public Class Configuration

#Region " ITEMS "
    ''' <summary>
    ''' Stored numbers are the member values, not positions: 5 stands for NumerTo5 and 1000 for
    ''' ViewAll, and a NULL column reads as 0, which is SymbolImages.
    ''' </summary>
    Public Enum StockViewTypes
        SymbolImages = 0       'formou % u symbolů (***, **, **, *)
        NumerTo5 = 5        'vyjádřen čísly do 5 (5, 4, 3, 2, 1)
        NumberTo10 = 10       'vyjádřen čísly do 10 (10, 9, 8 ...)
        ViewAll = 1000    'není skryt - procenta Ano/Ne , Skladem/Neskladem , Dostupnost ...
    End Enum

    ''' <summary>
    ''' There is no zero member; ViewTypePrices turns a stored 0 into ViewCustomerPrice.
    ''' </summary>
    Public Enum PriceViewTypes
        ViewEndPrice = 1        'Konečná cena 
        ViewCustomerPrice = 9        'Cena po každou slevu zvlášť
    End Enum

    ''' <summary>
    ''' _Default is 0, so a partner whose column was never set reads back as _Default.
    ''' </summary>
    Public Enum TabViewTypes
        _Default = 0    'výchozí
        Show = 1    'ano
        Hide = 2    'ne
    End Enum


    ''' <summary>
    ''' Same 0/1/2 layout as TabViewTypes, and its loader reuses the same localized text key for
    ''' _Default.
    ''' </summary>
    Public Enum EshopCatalogAccess
        _Default = 0
        Allow = 1
        Deny = 2
    End Enum

    ''' <summary>
    ''' Rebuilds the combo from scratch, pairing each member as DataValue with a localized caption,
    ''' then selects the item whose DataValue equals SelectedID.
    ''' </summary>
    Public Shared Sub LoadList_EshopCatalogAccess(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal SelectedID As EshopCatalogAccess)
        cbo.Items.Clear()
        cbo.Items.Add(EshopCatalogAccess._Default, Translator.LocalizedStringByKey("<LS:2614#>"))
        cbo.Items.Add(EshopCatalogAccess.Allow, Translator.LocalizedStringByKey("<LS:2617#>"))
        cbo.Items.Add(EshopCatalogAccess.Deny, Translator.LocalizedStringByKey("<LS:2618#>"))

        For i = 0 To cbo.Items.Count - 1
            ' The comparison is on DataValue, so SelectedID Deny (2) selects index 2; a number
            ' with no member matches nothing and falls through to index 0 below.
            If cbo.Items(i).DataValue = SelectedID Then
                cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
        ' Reached only when nothing matched, leaving the first item, _Default, selected.
        cbo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Items are added in the order 0, 5, 10, 1000, so list positions differ from values:
    ''' SelectedID NumberTo10 (10) stops the loop at index 2.
    ''' </summary>
    Public Shared Sub LoadList_StockViewTypes(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal SelectedID As StockViewTypes)
        cbo.Items.Clear()
        cbo.Items.Add(StockViewTypes.SymbolImages, Translator.LocalizedStringByKey("<LS:2610#>"))
        cbo.Items.Add(StockViewTypes.NumerTo5, Translator.LocalizedStringByKey("<LS:2611#>"))
        cbo.Items.Add(StockViewTypes.NumberTo10, Translator.LocalizedStringByKey("<LS:2612#>"))
        cbo.Items.Add(StockViewTypes.ViewAll, Translator.LocalizedStringByKey("<LS:2613#>"))

        For i = 0 To cbo.Items.Count - 1
            If cbo.Items(i).DataValue = SelectedID Then
                cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
        ' A stored number outside 0, 5, 10 and 1000 ends up showing SymbolImages.
        cbo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Same pattern as LoadList_EshopCatalogAccess, with Show and Hide captions.
    ''' </summary>
    Public Shared Sub LoadList_TabViewTypes(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal SelectedID As TabViewTypes)
        cbo.Items.Clear()
        cbo.Items.Add(TabViewTypes._Default, Translator.LocalizedStringByKey("<LS:2614#>"))
        cbo.Items.Add(TabViewTypes.Show, Translator.LocalizedStringByKey("<LS:2615#>"))
        cbo.Items.Add(TabViewTypes.Hide, Translator.LocalizedStringByKey("<LS:2616#>"))

        For i = 0 To cbo.Items.Count - 1
            If cbo.Items(i).DataValue = SelectedID Then
                cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
        cbo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Reads and writes the partner's stock display mode; the getter returns 0 (SymbolImages) when
    ''' the column is NULL or the partner ID has no row.
    ''' </summary>
    Public Shared Property ViewTypeStock(ByVal IDPartner As Integer) As Configuration.StockViewTypes
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_StockViewType from SYSTEM_Kontakty where ID=" & IDPartner, Connection)
            ' The number from Val is converted to the enum unchecked, so any stored number passes
            ' through, even one with no matching member.
            Dim i As StockViewTypes = Val(sc.ExecuteScalar & "")
            Database.Close(sc)
            Return i
        End Get
        Set(ByVal Value As Configuration.StockViewTypes)
            ' The enum is concatenated as its number, so Value NumberTo10 writes 10; an ID with no
            ' row updates nothing and raises no error.
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_StockViewType=" & Value & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the partner's price display mode in Eshop_PriceViewType.
    ''' </summary>
    Public Shared Property ViewTypePrices(ByVal IDPartner As Integer) As Configuration.PriceViewTypes
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_PriceViewType from SYSTEM_Kontakty where ID=" & IDPartner, Connection)
            Dim i As PriceViewTypes = Val(sc.ExecuteScalar & "")
            Database.Close(sc)
            ' Unlike the other enum getters, 0 is not returned: an unset column yields
            ' ViewCustomerPrice (9).
            If i = 0 Then i = PriceViewTypes.ViewCustomerPrice  'default u starších verzí je zobrazení 'cena jako řádka'
            Return i
        End Get
        Set(ByVal Value As Configuration.PriceViewTypes)
            ' ViewEndPrice writes 1 and ViewCustomerPrice 9; a stored 0 is read back as 9.
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_PriceViewType=" & Value & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' The getter falls back to CurrentConnection.mdCurrent.IDStredisko when the column holds 0, a
    ''' negative number or NULL, so an unset partner gets that value rather than the stored 0.
    ''' </summary>
    Public Shared Property Eshop_IDStredisko(ByVal IDPartner As Integer) As Integer
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_IDStredisko FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As Integer = Val(sc.ExecuteScalar & "")
            Database.Close(sc)
            ' A stored -1 or NULL gives i of 0 or less and returns the current connection's value;
            ' a stored 7 returns 7.
            If i < 1 Then
                Return CurrentConnection.mdCurrent.IDStredisko
            End If
            Return i
        End Get
        Set(ByVal Value As Integer)
            ' Writing 0 brings the fallback back, since the getter treats anything below 1 as
            ' unset.
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_IDStredisko=" & Value & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Same fallback as Eshop_IDStredisko, here to CurrentConnection.mdCurrent.IDSklad when the
    ''' stored ID is below 1.
    ''' </summary>
    Public Shared Property Eshop_IDSklad(ByVal IDPartner As Integer) As Integer
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_IDSklad FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As Integer = Val(sc.ExecuteScalar & "")
            Database.Close(sc)
            If i < 1 Then
                Return CurrentConnection.mdCurrent.IDSklad
            End If
            Return i
        End Get
        Set(ByVal Value As Integer)
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_IDSklad=" & Value & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Tab visibility setting; a NULL column reads as _Default (0), and Show or Hide are written as
    ''' 1 or 2.
    ''' </summary>
    Public Shared Property Eshop_ViewDiscount(ByVal IDPartner As Integer) As Configuration.TabViewTypes
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_ViewDiscount FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As Configuration.TabViewTypes = Val(sc.ExecuteScalar & "")
            Database.Close(sc)
            Return i
        End Get
        Set(ByVal Value As Configuration.TabViewTypes)
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_ViewDiscount=" & Value & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Same read and write pattern as Eshop_ViewDiscount, on the Eshop_ViewOrders column.
    ''' </summary>
    Public Shared Property Eshop_ViewOrders(ByVal IDPartner As Integer) As Configuration.TabViewTypes
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_ViewOrders FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As Configuration.TabViewTypes = Val(sc.ExecuteScalar & "")
            Database.Close(sc)
            Return i
        End Get
        Set(ByVal value As Configuration.TabViewTypes)
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_ViewOrders=" & value & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Property name and column name differ: this one maps to Eshop_ViewMechanicItemDetails.
    ''' </summary>
    Public Shared Property Eshop_ViewMechanicalItemsDetail(ByVal IDPartner As Integer) As Configuration.TabViewTypes
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_ViewMechanicItemDetails FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As Configuration.TabViewTypes = Val(sc.ExecuteScalar & "")
            Database.Close(sc)
            Return i
        End Get
        Set(ByVal Value As Configuration.TabViewTypes)
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_ViewMechanicItemDetails=" & Value & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Same TabViewTypes encoding, stored in Eshop_ViewInvoices.
    ''' </summary>
    Public Shared Property Eshop_ViewInvoices(ByVal IDPartner As Integer) As Configuration.TabViewTypes
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_ViewInvoices FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As Configuration.TabViewTypes = Val(sc.ExecuteScalar & "")
            Database.Close(sc)
            Return i
        End Get
        Set(ByVal value As Configuration.TabViewTypes)
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_ViewInvoices=" & value & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Same encoding, stored in Eshop_ViewSellInfo.
    ''' </summary>
    Public Shared Property Eshop_ViewSellInfo(ByVal IDPartner As Integer) As Configuration.TabViewTypes
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_ViewSellInfo FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As Configuration.TabViewTypes = Val(sc.ExecuteScalar & "")
            Database.Close(sc)
            Return i
        End Get
        Set(ByVal value As Configuration.TabViewTypes)
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_ViewSellInfo=" & value & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Same encoding, stored in Eshop_ViewBonusInfo.
    ''' </summary>
    Public Shared Property Eshop_ViewBonusInfo(ByVal IDPartner As Integer) As Configuration.TabViewTypes
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_ViewBonusInfo FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As Configuration.TabViewTypes = Val(sc.ExecuteScalar & "")
            Database.Close(sc)
            Return i
        End Get
        Set(ByVal value As Configuration.TabViewTypes)
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_ViewBonusInfo=" & value & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Catalog access setting stored in Eshop_PristupAutoelektrika; NULL reads as _Default, and the
    ''' value is written as 0, 1 or 2.
    ''' </summary>
    Public Shared Property Eshop_PristupKatalogAutoelektrika(ByVal IDPartner As Integer) As EshopCatalogAccess
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_PristupAutoelektrika FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As EshopCatalogAccess = Val(sc.ExecuteScalar & "")
            Database.Close(sc)
            Return i
        End Get
        Set(ByVal Value As EshopCatalogAccess)
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_PristupAutoelektrika=" & Value & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Maps to column Eshop_PristupMechanika, not a column with the property's full name.
    ''' </summary>
    Public Shared Property Eshop_PristupKatalogMechanika(ByVal IDPartner As Integer) As EshopCatalogAccess
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_PristupMechanika FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As EshopCatalogAccess = Val(sc.ExecuteScalar & "")
            Database.Close(sc)
            Return i
        End Get
        Set(ByVal Value As EshopCatalogAccess)
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_PristupMechanika=" & Value & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Boolean flag kept as a number in Eshop_IndividualniZamykaniUctu.
    ''' </summary>
    Public Shared Property Eshop_IndividualZamykaniUctu(ByVal IDPartner As Integer) As Boolean
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_IndividualniZamykaniUctu FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As Boolean
            ' Only a stored 1 counts as True; 0, NULL, a missing row or any other number such as 2
            ' gives False.
            If Val(sc.ExecuteScalar & "") = 1 Then i = True Else i = False
            Database.Close(sc)
            Return i
        End Get
        Set(ByVal Value As Boolean)
            ' IIf returns 1 or 0 as an Object, and concatenation writes it as that digit, matching
            ' the getter's test for 1.
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_IndividualniZamykaniUctu=" & IIf(Value = True, 1, 0) & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Column is Eshop_ViewGroupNumber, with the same 1/0 encoding as Eshop_IndividualZamykaniUctu.
    ''' </summary>
    Public Shared Property Eshop_ZobrazitCislaSkupin(ByVal IDPartner As Integer) As Boolean
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_ViewGroupNumber FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As Boolean
            If Val(sc.ExecuteScalar & "") = 1 Then i = True Else i = False
            Database.Close(sc)
            Return i
        End Get
        Set(ByVal Value As Boolean)
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_ViewGroupNumber=" & IIf(Value = True, 1, 0) & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Column is Eshop_LockDayDiscount, with the same 1/0 encoding.
    ''' </summary>
    Public Shared Property Eshop_ZablokovatDenniSlevy(ByVal IDPartner As Integer) As Boolean
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_LockDayDiscount FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As Boolean
            If Val(sc.ExecuteScalar & "") = 1 Then i = True Else i = False
            Database.Close(sc)
            Return i
        End Get
        Set(ByVal Value As Boolean)
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_LockDayDiscount=" & IIf(Value = True, 1, 0) & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property

    ''' <summary>
    ''' Plain integer in Eshop_ZamykaniUctu_Hodnota with no fallback, so an unset value reads as 0.
    ''' </summary>
    Public Shared Property Eshop_IndividualZamykaniUctu_PocetHledani(ByVal IDPartner As Integer) As Integer
        Get
            Dim sc As New SqlClient.SqlCommand("SELECT Eshop_ZamykaniUctu_Hodnota FROM SYSTEM_Kontakty with (nolock) where ID=" & IDPartner, Connection)
            Dim i As Integer = Val(sc.ExecuteScalar & "")
            Database.Close(sc)
            Return i
        End Get
        Set(ByVal Value As Integer)
            ' The value is written unchecked, so zero or negative numbers are stored as given.
            Dim sc As New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty SET Eshop_ZamykaniUctu_Hodnota=" & Value & " where ID=" & IDPartner, Connection)
            sc.ExecuteNonQuery()
            Database.Close(sc)
        End Set
    End Property


#End Region

End Class
End Namespace
