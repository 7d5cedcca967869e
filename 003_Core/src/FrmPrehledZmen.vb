''' <summary>
''' Forwards a table name and record ID to Synaptic_Prehled_Zmeny1 so it loads the changes for that
''' record.
''' </summary>
Public Class FrmPrehledZmen

#Region "Windows Form Designer generated code"

    Public Sub New()
        MyBase.New()

        'Volání je vyžadováno Návrhářem Windows Forms.
        InitializeComponent()

    End Sub

#End Region

    Public Sub Nacist(ByVal Table As String, ByVal ID As Integer)

        ' The ID has to be set before Nacist runs, because that call takes only the table name.
        Synaptic_Prehled_Zmeny1.i_ID_Zaznam = ID
        Synaptic_Prehled_Zmeny1.Nacist(Table)

    End Sub

    Private Sub FrmPrehledZmen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
