' Forwards every list call, late-bound, to the object stored by SetNew in the module field
' iInterfaceClass, so SetNew must run before any List call. GetInterface returns a new UI each
' time, but all instances share that field.
Namespace NETCore.Objednavky
Public Module IxlezaInterfaceClass_UI
    Public iInterfaceClass As Object = Nothing
End Module

Public Class UI
    Implements IxlezaInterface_UI
    Public Shared ReadOnly Property GetInterface() As UI
        Get
            Return New UI()
        End Get
    End Property

    Public Shared Sub SetNew(ByVal InterfaceClass As Object)
        Objednavky.iInterfaceClass = InterfaceClass
    End Sub

    Public Function ListGroup(ByVal IDPartner As Integer, ByVal Typ As Enums.TypObjednavky, ByVal DatumOd As Date, ByVal DatumDo As Date, ByVal OpenOnly As Boolean) As Core.[Global].SelectedIDs Implements IxlezaInterface_UI.ListGroup
        Return iInterfaceClass.ListGroup(IDPartner, Typ, DatumOd, DatumDo, OpenOnly)
    End Function

    Public Function ListItem(ByVal IDPartner As Integer, ByVal Typ As Enums.TypObjednavky, ByVal DatumOd As Date, ByVal DatumDo As Date, ByVal OpenOnly As Boolean) As Integer Implements IxlezaInterface_UI.ListItem
        Return iInterfaceClass.ListItem(IDPartner, Typ, DatumOd, DatumDo, OpenOnly)
    End Function

    ''' <summary>
    ''' The short overloads pass Now as both dates and leave out OpenOnly.
    ''' </summary>
    Public Function ListItem(ByVal IDPartner As Integer, ByVal Typ As Enums.TypObjednavky) As Integer
        Return iInterfaceClass.ListItem(IDPartner, Typ, Now, Now)
    End Function
    Public Function ListGroup(ByVal IDPartner As Integer, ByVal Typ As Enums.TypObjednavky) As Core.[Global].SelectedIDs
        Return iInterfaceClass.ListGroup(IDPartner, Typ, Now, Now)
    End Function
End Class
End Namespace
