''' <summary>
''' This dialog is opened modally from the stock import panel for the Dorvonia supplier.
''' </summary>
Friend Class SetDorvonia

End Class
