Namespace NETCore.ThreadProcessing
    Public Module ProcessManagerHolder

        ''' <summary>
        ''' Active ProcessManager for ThZis Stanice
        ''' </summary>
        Private iActiveProcessManager As New ProcessManager
        ''' <summary>
        ''' The single shared manager, created on first use of the module; this property never
        ''' replaces it.
        ''' </summary>
        Public ReadOnly Property ActiveProcessManager() As ProcessManager
            Get
                Return iActiveProcessManager
            End Get
        End Property

        ' * Process Manager Form (Internal Use Only)
        Friend ProcessManagerForm As frmProcessManager = Nothing


    End Module
End Namespace
