Namespace NETCore.Ceny
Public Class UI
    Implements IxlezaInterface_SpravaCen
#Region "Core"
    ''' <summary>
    ''' Must run before any ShowUI_ call. Registering an instance of UI itself would make those
    ''' calls forward to themselves without end.
    ''' </summary>
    Public Shared Sub SetNew(InterfaceClass As Object)
        iInterfaceClass_SpravaCen = InterfaceClass
    End Sub


    Public Shared ReadOnly Property GetInterface As IxlezaInterface_SpravaCen
        Get
            Return iInterfaceClass_SpravaCen
        End Get
    End Property


#End Region
#Region "Mainform"


#End Region
#Region "Ihandler"
    ''' <summary>
    ''' Each interface method only forwards to the object last passed to SetNew and adds no logic of
    ''' its own.
    ''' </summary>
    Public Sub ShowUI_RCPravidla() Implements IxlezaInterface_SpravaCen.ShowUI_RCPravidla
        iInterfaceClass_SpravaCen.ShowUI_RCPravidla()
    End Sub
    Public Sub ShowUI_ImportMOCGroups() Implements IxlezaInterface_SpravaCen.ShowUI_ImportMOCGroups
        iInterfaceClass_SpravaCen.ShowUI_ImportMOCGroups()
    End Sub


    Public Sub ShowUI_ImportPCGroups() Implements IxlezaInterface_SpravaCen.ShowUI_ImportPCGroups
        iInterfaceClass_SpravaCen.ShowUI_ImportPCGroups()
    End Sub

#End Region

#Region "NONE-Interface"
    ''' <summary>
    ''' Zobrazí formulář pro editaci globálních cenových hladin
    ''' </summary>
    Shared Sub ShowEditGlobalCenHladiny()
        ' Modal, so the caller waits until the form is closed.
        Dim mFrm As New Global.Core.Ceny.FrmCenoveHladiny
        mFrm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Kompletní formulář pro správu cenových oblastí (prodejní sklady)
    ''' </summary>
    Shared Sub ShowEditGlobalCenOblasti()
        Dim mFrm As New frmCenoveOblasti
        mFrm.ShowDialog()
    End Sub


    ''' <summary>
    ''' Aktualizuje vybranou skupinu nebo více rozhraní.
    ''' </summary>
    ''' <param name="IDSkupina">ID hledané skupiny</param>
    ''' <param name="IDSkupinaTyp">Typ Skupiny - "MOC","PS","CSV",''SKP"</param>
    Public Shared Function PrepocetReferencnichCeny(ByVal IDSkupina As Integer, ByVal IDSkupinaTyp As Produkty.Enums.UrovenSkladu) As Boolean
        Dim frmznazev As New frmPrepocetRC(IDSkupina, IDSkupinaTyp)
        ' ShowDialog blocks until the form closes. Only an OK result counts as success; Cancel or
        ' closing the window returns False.
        If frmznazev.ShowDialog = DialogResult.OK Then
            'Save succesful
            Return True
        Else
            'Save Failed
            Return False
        End If
    End Function

    ''' <summary>
    ''' Aktualizuje vybranou skupinu nebo více rozhraní.
    ''' </summary>
    ''' <param name="GroupIDs">Kolekce ID hledanych Skupin</param>
    Public Shared Function PrepocetReferencnichCeny(ByVal GroupIDs As Collection) As Boolean
        Dim frmznazev As New frmPrepocetRC(GroupIDs)
        ' Same result rule as the single-group overload: only OK returns True.
        If frmznazev.ShowDialog = DialogResult.OK Then
            'Save succesful
            Return True
        Else
            'Save Failed
            Return False
        End If
    End Function
#End Region
End Class
Public Class Tools

    Public Shared Function BackupPrices(ByVal IDSupplier As Integer) As Integer

        Return Nothing

    End Function

    Public Shared Function RestorePrices(ByVal IDBackup As Integer) As Integer

        Return Nothing

    End Function

    Public Shared Function ListBackups(ByVal IDSupplier As Integer) As Integer

        Return Nothing

    End Function

End Class

End Namespace
