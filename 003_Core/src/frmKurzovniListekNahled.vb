''' <summary>
''' Declares the form class frmKurzovniListekNahled, which adds no members here.
''' </summary>
Public Class frmKurzovniListekNahled


End Class
