' Request, response and record types of the TecDoc catalogue web service (TecdocToCatService), in the shape
' wsdl.exe gives them (properties, the record lists as arrays), serialized by XmlSerializer in the service's namespace
' http://server.cat.tecdoc.net. Only the types and members 003 uses are here; the answers named only by the
' *CompletedEventArgs (TecDocServiceProxy.vb, TecDoc_References.vb) are empty classes at the end.
Option Strict Off
Option Explicit On

Namespace TecDocProxy

    ''' <summary>
    ''' The records of an answer, one array element each.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class ArrayOf(Of T)

        Private arrayField() As T = New T() {}

        ''' <summary>Every record is one array element; no records give an empty array, not Nothing.</summary>
        <System.Xml.Serialization.XmlElementAttribute("array")> _
        Public Property array() As T()
            Get
                If Me.arrayField Is Nothing Then Me.arrayField = New T() {}
                Return Me.arrayField
            End Get
            Set(ByVal value As T())
                Me.arrayField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Request of getVehicleManufacturers3: the vehicle manufacturers of one vehicle type (carType 1 passenger cars,
    ''' 2 commercial vehicles) sold in the selected country or country group; favouredList 1 asks for the favoured ones only.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class VehicleManufacturers3Request

        Public Property provider As Integer
        Public Property lang As String
        Public Property carType As Integer
        Public Property countryGroupFlag As Boolean
        Public Property countriesCarSelection As String
        Public Property evalFavor As Boolean
        Public Property favouredList As Integer

    End Class

    ''' <summary>
    ''' Answer of getVehicleManufacturers3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class VehicleManufacturers3Response

        Public Property data As ArrayOf(Of VehicleManufacturers3Record)

    End Class

    ''' <summary>
    ''' One vehicle manufacturer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class VehicleManufacturers3Record

        Public Property manuId As Integer
        Public Property manuName As String
        Public Property favorFlag As Integer

    End Class

    ''' <summary>
    ''' Request of getVehicleModels2: the models of one manufacturer and vehicle type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class VehicleModels2Request

        Public Property provider As Integer
        Public Property lang As String
        Public Property manuId As Integer
        Public Property carType As Integer
        Public Property countryGroupFlag As Boolean
        Public Property countriesCarSelection As String
        Public Property evalFavor As Boolean

    End Class

    ''' <summary>
    ''' Answer of getVehicleModels2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class VehicleModels2Response

        Public Property data As ArrayOf(Of VehicleModels2Record)

    End Class

    ''' <summary>
    ''' One vehicle model; the years are yyyymm, yearOfConstrTo 0 while it is still built.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class VehicleModels2Record

        Public Property modelId As Integer
        Public Property modelname As String
        Public Property yearOfConstrFrom As Integer
        Public Property yearOfConstrTo As Integer
        Public Property favorFlag As Integer

    End Class

    ''' <summary>
    ''' Request of getVehicleSimplifiedSelection4: the vehicles (motorisations) of one model.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class VehicleSimplifiedSelectionRequest

        Public Property provider As Integer
        Public Property lang As String
        Public Property countryGroupFlag As Boolean
        Public Property countriesCarSelection As String
        Public Property carType As Integer
        Public Property manuId As Integer
        Public Property modId As Integer
        Public Property linked As Boolean
        Public Property favouredList As Integer

    End Class

    ''' <summary>
    ''' Answer of getVehicleSimplifiedSelection4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class VehicleSimplifiedSelection4Response

        Public Property data As ArrayOf(Of VehicleSimplifiedSelection4Record)

    End Class

    ''' <summary>
    ''' One vehicle (the linking target of the article searches).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class VehicleSimplifiedSelection4Record

        Public Property carId As Integer
        Public Property carName As String
        Public Property yearOfConstrFrom As Integer
        Public Property yearOfConstrTo As Integer
        Public Property powerKw As Integer
        Public Property powerHp As Integer

    End Class

    ''' <summary>
    ''' Request of getLinkedChildNodesAllLinkingTarget: the assembly groups that hold articles for one linking target
    ''' (vehicle); without parentNodeId the top level, with it the children of that node; childNodes asks for the whole subtree.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class LinkedChildNodesAllLinkingTargetRequest

        Private parentNodeIdField As Integer
        Private parentNodeIdFieldSpecified As Boolean

        Public Property provider As Integer
        Public Property lang As String
        Public Property country As String
        Public Property linkingTargetType As String
        Public Property linkingTargetId As Integer

        ''' <summary>Sent only once it has been set (parentNodeIdSpecified).</summary>
        Public Property parentNodeId() As Integer
            Get
                Return Me.parentNodeIdField
            End Get
            Set(ByVal value As Integer)
                Me.parentNodeIdField = value
                Me.parentNodeIdFieldSpecified = True
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property parentNodeIdSpecified() As Boolean
            Get
                Return Me.parentNodeIdFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.parentNodeIdFieldSpecified = value
            End Set
        End Property

        Public Property childNodes As Boolean

    End Class

    ''' <summary>
    ''' Answer of getLinkedChildNodesAllLinkingTarget (and of getChildNodesAllLinkingTarget2).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class ChildNodesAllLinkingTarget2Response

        Public Property data As ArrayOf(Of ChildNodesAllLinkingTarget2Record)

    End Class

    ''' <summary>
    ''' One assembly group node; parentNodeId 0 on the top level.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class ChildNodesAllLinkingTarget2Record

        Public Property assemblyGroupNodeId As Integer
        Public Property assemblyGroupName As String
        Public Property hasChilds As Boolean
        Public Property parentNodeId As Integer

    End Class

    ''' <summary>
    ''' Request of getBrandsForAssortment: the article brands (data suppliers) of the provider's assortment.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class BrandsForAssortmentRequest

        Public Property provider As Integer

    End Class

    ''' <summary>
    ''' Answer of getBrandsForAssortment.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class BrandsForAssortmentResponse

        Public Property data As ArrayOf(Of BrandsForAssortmentRecord)

    End Class

    ''' <summary>
    ''' One brand: its TecDoc number and name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class BrandsForAssortmentRecord

        Public Property brandNo As Integer
        Public Property brandName As String

    End Class

#Region "Answers named only by the completion arguments"

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class ArticleIds2Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class ArticleIds3Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class ArticleLinkedAllLinkingTargetManufacturerResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class ArticleLinkedAllLinkingTargetResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class ArticleLinkedAllLinkingTargetsByIds2Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class ArticlePartList2Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class ArticlesByIds2Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class AxisConfigurationsResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class AxleBrakeSizesResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class AxleByIds2Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class AxleByIdsResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class AxleIdByKeyNumberResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class AxleIdByTypeManCriteria2Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class AxleIdByTypeManCriteria3Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class AxleKeyNumbersResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class AxleModelsResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class AxleStylesResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class AxleTypesResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class AxlesManufacturers2Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class ChildNodesAllLinkingTargetShortCut2Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class ChildNodesPatternResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class ConstructionTypesResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class CoordinatesByArticleDocumentResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class CountriesResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class CountryGroupsResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class Criteria2Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class CriteriaAttributesByCriteriaArticlesResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class CriteriaFilterArticlesByValuesIntervalResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class CriteriaFilterArticlesByValuesNumericResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class CriteriaFilterArticlesByValuesResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class CsgDocumentDataByArticleId2Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class CsgDocumentsByArticleIdResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class EngineIdsByTecDocEngineNoResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class FuelTypesResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class GenericArticlesByManufacturer4Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class GenericArticlesByManufacturer5Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class GenericArticlesByManufacturer6Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class KeyValuesForTraderModeResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class LanguagesResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class ManufacturerInfosById2Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class ManufacturerInfosByIdResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class MarkByIdResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class MotorByIds2Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class MotorByIdsResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class MotorIdsByManuIdCriteria2Response
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class MotorIdsByManuIdCriteriaResponse
    End Class

    ''' <summary>Answer of an operation 003 does not call; only its completion arguments name it.</summary>
    Partial Public Class ShortCuts2Response
    End Class
#End Region

End Namespace
