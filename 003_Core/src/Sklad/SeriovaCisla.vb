' Declares the result codes for deleting and issuing serial numbers, a structure pairing an output
' result with a new item count, and the two issue modes. The class itself only stores an ADO
' connection, which comes from its constructor or from one of two shared properties.
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel


Namespace Sklad
Public Class SeriovaCisla
    Private ADO As ADODB.Connection
    Public Sub New(ByVal AdoCn As ADODB.Connection)
        Me.ADO = AdoCn
    End Sub

    ''' <summary>
    ''' Every read builds a new instance bound to the current session's ADO connection, so two reads
    ''' never return the same object.
    ''' </summary>
    Public Shared ReadOnly Property DefaultInstance As SeriovaCisla
        Get
            Return New SeriovaCisla(CurrentConnection.mdCurrent.ADO)
        End Get
    End Property

    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As SeriovaCisla
        Get
            Return New SeriovaCisla(AdoCn)
        End Get
    End Property

    Public Enum SerialNumbersDeleteingResult
        _NA = -1
        Undeletable = 2
        Deleted = 1
    End Enum

    Public Enum SerialNumbersOutResult
        _NA = -1
        OK_ChangeItemsCount = 3
        OK = 1
        SerialNumbersNotEvided = 9
        Cancel = 2
    End Enum

    ''' <summary>
    ''' NewItemsCount is a Double, so it can carry a fractional quantity alongside the OutResult
    ''' code.
    ''' </summary>
    Public Structure SerialNumbersControlerResult
        Dim OutResult As SerialNumbersOutResult
        Dim NewItemsCount As Double
    End Structure

    ''' <summary>
    ''' Enum urþuje zpùsob vydání SerialNumber (pro potøeby oddìlení zmenou stavu skladu a úpravy pro úèely prodeje)
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SerialNumbertOutStyle
        Hold = 1       'dr?en
        Relieve = 2    'vyskladnìn
    End Enum

End Class


End Namespace
