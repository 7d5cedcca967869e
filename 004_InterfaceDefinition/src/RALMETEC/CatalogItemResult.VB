Namespace RALMETEC

    <Serializable()> Public Class CatalogItemResult

    End Class

End Namespace
