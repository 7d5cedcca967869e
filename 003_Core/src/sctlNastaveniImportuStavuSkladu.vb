''' <summary>
''' Declares a class with no members, so it adds no behaviour here.
''' </summary>
Friend Class sctlNastaveniImportuStavuSkladu

End Class
