' Used by its caller (sctlSetTecDoc "brand filter"): picks the TecDoc brands (TECDOC_Brands) that the
' catalogue shows when the brand filter is on; the choice is kept in TecDoc_BrandsFilter through
' NETCore.TecDoc.BrandsFilter.
Imports System.Data.SqlClient

Namespace Setting.ActiveXControls
    ''' <summary>
    ''' Lists every TecDoc brand with a check box and writes to the brand filter only what changed
    ''' between opening the form and pressing OK.
    ''' </summary>
    Public Class SelectTecDocBrands
        Inherits System.Windows.Forms.Form

        Private LstZnacky As New CheckedListBox
        Private WithEvents btnOK As New Button
        Private WithEvents btnStorno As New Button
        ''' <summary>
        ''' IDs already in the brand filter when the form opened, filled once in Nacist; both the
        ''' initial checks and the OK comparison rely on it.
        ''' </summary>
        Private iPuvodni As New List(Of Integer)

        Private Class Znacka
            Public ID As Integer
            Public Nazev As String
            ''' <summary>
            ''' The list box shows each item through ToString, so the user sees the name while the
            ''' item keeps its ID.
            ''' </summary>
            Public Overrides Function ToString() As String
                Return Nazev
            End Function
        End Class

        Public Sub New()
            Me.Text = "Filtr značek TecDoc"
            Me.Size = New Size(360, 460)
            Me.StartPosition = FormStartPosition.CenterParent
            LstZnacky.SetBounds(8, 8, 328, 370)
            LstZnacky.CheckOnClick = True
            LstZnacky.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            btnOK.Text = "OK"
            btnOK.SetBounds(150, 388, 90, 26)
            btnStorno.Text = "Storno"
            btnStorno.SetBounds(246, 388, 90, 26)
            btnOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
            btnStorno.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
            Me.Controls.AddRange(New Control() {LstZnacky, btnOK, btnStorno})
            Me.AcceptButton = btnOK
            Me.CancelButton = btnStorno
            ' Runs last, after the list box is set up and added to the form.
            Nacist()
        End Sub

        Private Sub Nacist()
            For Each o As Object In NETCore.TecDoc.BrandsFilter.GetBrandsColForBrandsFilter()
                ' Val turns an empty or non-numeric entry into 0 instead of raising an error.
                iPuvodni.Add(CInt(Val(o & "")))
            Next
            Dim cmd As New SqlCommand("SELECT TecDoc_ID, Name FROM TECDOC_Brands ORDER BY Name", NETCore.Database.Connection)
            Dim rd As SqlDataReader = cmd.ExecuteReader
            Do While rd.Read
                Dim z As New Znacka
                z.ID = CInt(Val(rd("TecDoc_ID") & ""))
                z.Nazev = Trim(rd("Name") & "")
                ' A brand starts checked only when its ID was already in the filter.
                LstZnacky.Items.Add(z, iPuvodni.Contains(z.ID))
            Loop
            NETCore.Database.Close(rd, cmd)
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
            ' If brand 7 was absent and is now checked, Add(7, name) runs; if brand 5 was present
            ' and is now unchecked, Delete(5) runs; unchanged brands cause no call.
            For i As Integer = 0 To LstZnacky.Items.Count - 1
                Dim z As Znacka = LstZnacky.Items(i)
                Dim Vybrana As Boolean = LstZnacky.GetItemChecked(i)
                If Vybrana AndAlso Not iPuvodni.Contains(z.ID) Then NETCore.TecDoc.BrandsFilter.Add(z.ID, z.Nazev)
                If Not Vybrana AndAlso iPuvodni.Contains(z.ID) Then NETCore.TecDoc.BrandsFilter.Delete(z.ID)
            Next
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End Sub

        ''' <summary>
        ''' Nothing is written here, because the filter changes only in btnOK_Click.
        ''' </summary>
        Private Sub btnStorno_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStorno.Click
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Sub
    End Class
End Namespace
