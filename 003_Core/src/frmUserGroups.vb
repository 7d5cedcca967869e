''' <summary>
''' The group list loads its data in the constructor, before the form is shown.
''' </summary>
Public Class frmUserGroups

    ''' <summary>
    ''' Konstruktor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' Toto volání je vyžadováno návrhářem.
        InitializeComponent()

        ' Přidejte kód inicializace po volání InitializeComponent().
        SctlSkupinyUzivatelu1.Nacist()
    End Sub

End Class
