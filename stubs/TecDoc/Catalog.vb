' Stand-in for the TecDoc catalogue data behind the TecDoc web service (outside data that can't be had here):
' loads catalog.xml and answers the questions of the web methods 003 calls, filtered by the request's
' provider, language, vehicle type, country (or country group), favoured list, manufacturer, model and
' linking target.

Namespace TecDoc

    ''' <summary>A request the catalogue refuses (unknown provider, language, country group...).</summary>
    Public Class CatalogException
        Inherits Exception
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class Manufacturer
        Public Id As Integer
        Public Name As String
        Public Favoured As Boolean
    End Class

    Public Class Model
        Public Id As Integer
        Public ManuId As Integer
        Public CarType As Integer
        Public Name As String
        Public YearFrom As Integer
        Public YearTo As Integer
        Public Favoured As Boolean
        Public Countries As HashSet(Of String)
    End Class

    Public Class Vehicle
        Public Id As Integer
        Public ModelId As Integer
        Public Name As String
        Public YearFrom As Integer
        Public YearTo As Integer
        Public Kw As Integer
        Public Hp As Integer
        Public Favoured As Boolean
        Public Nodes As HashSet(Of Integer)
    End Class

    Public Class Node
        Public Id As Integer
        Public ParentId As Integer
        Public Names As Dictionary(Of String, String)
    End Class

    Public Class Brand
        Public No As Integer
        Public Name As String
    End Class

    ''' <summary>One node of an answer with its name in the asked language.</summary>
    Public Class NodeHit
        Public Node As Node
        Public Name As String
        Public HasChilds As Boolean
    End Class

    ''' <summary>The country filter of a request: countriesCarSelection with countryGroupFlag.</summary>
    Public Class CountryFilter
        Public Countries As HashSet(Of String) ' Nothing = every country

        Public Function Allows(sold As HashSet(Of String)) As Boolean
            Return Countries Is Nothing OrElse sold.Overlaps(Countries)
        End Function
    End Class

    Public Class Catalog
        Private ReadOnly mProviders As New Dictionary(Of Integer, List(Of Integer))
        Private ReadOnly mGroups As New Dictionary(Of String, HashSet(Of String))(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly mManufacturers As New List(Of Manufacturer)
        Private ReadOnly mModels As New List(Of Model)
        Private ReadOnly mVehicles As New List(Of Vehicle)
        Private ReadOnly mNodes As New List(Of Node)
        Private ReadOnly mBrands As New Dictionary(Of Integer, Brand)
        Private ReadOnly mLanguages As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly Cz As StringComparer = StringComparer.Create(New Globalization.CultureInfo("cs-CZ"), True)

        Public ReadOnly Property Source As String

        Public Sub New(file As String)
            Source = Path.GetFullPath(file)
            Dim root = XDocument.Load(file).Root
            For Each e In root.Elements("provider")
                mProviders(Int(e, "id")) = Ints(e, "brands").ToList()
            Next
            For Each e In root.Elements("countryGroup")
                mGroups(Str(e, "code")) = Codes(e, "countries")
            Next
            For Each e In root.Elements("manufacturer")
                mManufacturers.Add(New Manufacturer With {.Id = Int(e, "id"), .Name = Str(e, "name"), .Favoured = Int(e, "favoured") = 1})
            Next
            For Each e In root.Elements("model")
                mModels.Add(New Model With {.Id = Int(e, "id"), .ManuId = Int(e, "manuId"), .CarType = Int(e, "carType"), .Name = Str(e, "name"),
                                            .YearFrom = Int(e, "from"), .YearTo = Int(e, "to"), .Favoured = Int(e, "favoured") = 1,
                                            .Countries = Codes(e, "countries")})
            Next
            For Each e In root.Elements("vehicle")
                mVehicles.Add(New Vehicle With {.Id = Int(e, "id"), .ModelId = Int(e, "modId"), .Name = Str(e, "name"),
                                                .YearFrom = Int(e, "from"), .YearTo = Int(e, "to"), .Kw = Int(e, "kw"), .Hp = Int(e, "hp"),
                                                .Favoured = Int(e, "favoured") = 1, .Nodes = New HashSet(Of Integer)(Ints(e, "nodes"))})
            Next
            For Each e In root.Elements("node")
                Dim n As New Node With {.Id = Int(e, "id"), .ParentId = Int(e, "parent"), .Names = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)}
                For Each nm In e.Elements("name")
                    Dim lang = Str(nm, "lang")
                    n.Names(lang) = nm.Value
                    mLanguages.Add(lang)
                Next
                mNodes.Add(n)
            Next
            For Each e In root.Elements("brand")
                mBrands(Int(e, "no")) = New Brand With {.No = Int(e, "no"), .Name = Str(e, "name")}
            Next
        End Sub

        Public ReadOnly Property Counts As String
            Get
                Return mProviders.Count & " providers, " & mManufacturers.Count & " manufacturers, " & mModels.Count & " models, " &
                       mVehicles.Count & " vehicles, " & mNodes.Count & " nodes, " & mBrands.Count & " brands"
            End Get
        End Property

#Region "Checks of the request"
        Public Sub CheckProvider(provider As Integer)
            If Not mProviders.ContainsKey(provider) Then
                Throw New CatalogException("Provider " & provider & " is not authorised for the TecDoc catalogue.")
            End If
        End Sub

        Public Sub CheckLanguage(lang As String)
            If String.IsNullOrWhiteSpace(lang) OrElse Not mLanguages.Contains(lang.Trim()) Then
                Throw New CatalogException("Unknown language '" & lang & "' (known: " & String.Join(", ", mLanguages.OrderBy(Function(l) l)) & ").")
            End If
        End Sub

        Public Shared Sub CheckCarType(carType As Integer)
            If carType <> 1 AndAlso carType <> 2 Then
                Throw New CatalogException("Unknown carType " & carType & " (1 passenger cars, 2 commercial vehicles).")
            End If
        End Sub

        ''' <summary>An empty selection filters nothing; with the flag it names a country group, else one country.</summary>
        Public Function Countries(selection As String, groupFlag As Boolean) As CountryFilter
            Dim f As New CountryFilter
            If String.IsNullOrWhiteSpace(selection) Then Return f
            If groupFlag Then
                Dim g As HashSet(Of String) = Nothing
                If Not mGroups.TryGetValue(selection.Trim(), g) Then Throw New CatalogException("Unknown country group '" & selection & "'.")
                f.Countries = g
            Else
                f.Countries = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {selection.Trim()}
            End If
            Return f
        End Function
#End Region

#Region "Answers"
        ''' <summary>
        ''' Manufacturers with at least one model of the vehicle type sold in the countries (favoured models only
        ''' for the favoured list, where the manufacturer itself must be favoured too), by name.
        ''' </summary>
        Public Function VehicleManufacturers(carType As Integer, countries As CountryFilter, favouredOnly As Boolean) As List(Of Manufacturer)
            Return mManufacturers.Where(Function(m) (Not favouredOnly OrElse m.Favoured) AndAlso
                                            mModels.Any(Function(md) md.ManuId = m.Id AndAlso md.CarType = carType AndAlso
                                                            countries.Allows(md.Countries) AndAlso (Not favouredOnly OrElse md.Favoured))).
                                  OrderBy(Function(m) m.Name, Cz).ToList()
        End Function

        Public Function VehicleModels(manuId As Integer, carType As Integer, countries As CountryFilter) As List(Of Model)
            Return mModels.Where(Function(md) md.ManuId = manuId AndAlso md.CarType = carType AndAlso countries.Allows(md.Countries)).
                           OrderBy(Function(md) md.Name, Cz).ToList()
        End Function

        ''' <summary>The vehicles of one model of the manufacturer; linked asks for those with articles only.</summary>
        Public Function Vehicles(manuId As Integer, modelId As Integer, carType As Integer, countries As CountryFilter, linked As Boolean, favouredOnly As Boolean) As List(Of Vehicle)
            Dim md = mModels.FirstOrDefault(Function(x) x.Id = modelId AndAlso x.ManuId = manuId AndAlso x.CarType = carType)
            If md Is Nothing OrElse Not countries.Allows(md.Countries) Then Return New List(Of Vehicle)
            Return mVehicles.Where(Function(v) v.ModelId = modelId AndAlso (Not linked OrElse v.Nodes.Count > 0) AndAlso (Not favouredOnly OrElse v.Favoured)).
                             OrderBy(Function(v) v.Name, Cz).ToList()
        End Function

        ''' <summary>
        ''' The assembly groups holding articles of the vehicle (a node counts when it or one of its descendants is
        ''' linked): the children of parentId (0 = the top level), with childNodes the whole subtree below it.
        ''' The target type is P for a passenger car, O for a commercial vehicle.
        ''' </summary>
        Public Function LinkedNodes(targetType As String, targetId As Integer, lang As String, parentId As Integer, childNodes As Boolean) As List(Of NodeHit)
            Dim result As New List(Of NodeHit)
            Dim v = mVehicles.FirstOrDefault(Function(x) x.Id = targetId)
            If v Is Nothing Then Return result
            Dim md = mModels.First(Function(x) x.Id = v.ModelId)
            Dim ownType = If(md.CarType = 1, "P", "O")
            If Not String.Equals(ownType, If(targetType, "").Trim(), StringComparison.OrdinalIgnoreCase) Then Return result

            Dim linked As New HashSet(Of Integer)
            For Each id In v.Nodes
                Dim n = mNodes.FirstOrDefault(Function(x) x.Id = id)
                While n IsNot Nothing AndAlso linked.Add(n.Id)
                    Dim p = n.ParentId
                    n = mNodes.FirstOrDefault(Function(x) x.Id = p)
                End While
            Next
            Dim level = New List(Of Integer) From {parentId}
            While level.Count > 0
                Dim nextLevel As New List(Of Integer)
                For Each n In mNodes.Where(Function(x) level.Contains(x.ParentId) AndAlso linked.Contains(x.Id))
                    result.Add(New NodeHit With {.Node = n, .Name = n.Names(lang.Trim()),
                                                 .HasChilds = mNodes.Any(Function(c) c.ParentId = n.Id AndAlso linked.Contains(c.Id))})
                    nextLevel.Add(n.Id)
                Next
                If Not childNodes Then Exit While
                level = nextLevel
            End While
            Return result.OrderBy(Function(h) h.Name, Cz).ToList()
        End Function

        ''' <summary>The brands of the provider's assortment, by name.</summary>
        Public Function BrandsForAssortment(provider As Integer) As List(Of Brand)
            CheckProvider(provider)
            Return mProviders(provider).Where(Function(no) mBrands.ContainsKey(no)).Select(Function(no) mBrands(no)).
                                        OrderBy(Function(b) b.Name, Cz).ToList()
        End Function
#End Region

#Region "Reading the data file"
        Private Shared Function Str(e As XElement, name As String) As String
            Dim a = e.Attribute(name)
            If a Is Nothing Then Throw New FormatException("catalog: <" & e.Name.LocalName & "> has no " & name & " attribute.")
            Return a.Value
        End Function

        Private Shared Function Int(e As XElement, name As String) As Integer
            Dim s = Str(e, name).Trim()
            If s.Length = 0 Then Return 0
            Return Integer.Parse(s, Globalization.CultureInfo.InvariantCulture)
        End Function

        Private Shared Function Ints(e As XElement, name As String) As IEnumerable(Of Integer)
            Return Str(e, name).Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) Integer.Parse(s, Globalization.CultureInfo.InvariantCulture)).ToList()
        End Function

        Private Shared Function Codes(e As XElement, name As String) As HashSet(Of String)
            Return New HashSet(Of String)(Str(e, name).Split({" "c}, StringSplitOptions.RemoveEmptyEntries), StringComparer.OrdinalIgnoreCase)
        End Function
#End Region

    End Class

End Namespace
