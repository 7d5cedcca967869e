''' <summary>
''' A Windows Forms user control that shows a firm's name, street, city with postcode, and ICO and
''' DIC fields in panels the host can show or hide. Nacist fills the text boxes from the partner
''' with ID 0 and the SYSTEM_Kontakty row with ID 0, and stores the PlatceDPH flag that
''' p_JePlatceDPH returns.
''' </summary>
Public Class AX_Sidlo
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Stays False until Nacist reads a row, and is kept unchanged when no row is found.
    ''' </summary>
    Dim iPlatceDPH As Boolean = False

#Region "Manage Interface"

    ''' <summary>
    ''' The View properties keep no field of their own and read and write the panel's Visible
    ''' directly.
    ''' </summary>
    Public Property ViewNazev() As Boolean
        Get
            Return pn_NazevFirmy.Visible
        End Get
        Set(ByVal value As Boolean)
            pn_NazevFirmy.Visible = value
        End Set
    End Property

    Public Property ViewAdresa() As Boolean
        Get
            Return pn_Adresa.Visible
        End Get
        Set(ByVal value As Boolean)
            pn_Adresa.Visible = value
        End Set
    End Property

    Public Property ViewIcoDic() As Boolean
        Get
            Return pn_Ico_Dic.Visible
        End Get
        Set(ByVal value As Boolean)
            pn_Ico_Dic.Visible = value
        End Set
    End Property

    Public Property ViewMesto() As Boolean
        Get
            Return pn_Mesto.Visible
        End Get
        Set(ByVal value As Boolean)
            pn_Mesto.Visible = value
        End Set
    End Property
#End Region


    Public ReadOnly Property p_JePlatceDPH() As Boolean
        Get
            Return iPlatceDPH
        End Get
    End Property


    Public Sub Nacist()
        TxtNazev.Text = NETCore.Partneri.Partner.Nazev(0)

        Try
            Dim RsData As New ADODB.Recordset
            ' Cursor type 3 is static and lock type 1 is read-only.
            RsData.Open("SELECT * from SYSTEM_Kontakty where ID=" & 0, CurrentConnection.mdCurrent.ADO, 3, 1)
            If Not RsData.EOF Then
                ' Appending "" turns a null field into an empty string before Trim.
                TxtAdresa.Text = Trim(RsData.Fields("Ulice").Value & "")
                TxtMesto.Text = Trim(RsData.Fields("Mesto").Value & "")
                TxtPSC.Text = Trim(RsData.Fields("PSC").Value & "")
                TxtICO.Text = Trim(RsData.Fields("ICO").Value & "")
                TxtDic.Text = Trim(RsData.Fields("DIC").Value & "")
                ' Val("1") gives 1, so True; an empty or non-numeric value gives 0, so False.
                iPlatceDPH = (Val(RsData.Fields("PlatceDPH").Value & "") <> 0)
            End If
            RsData.Close()
            RsData = Nothing

        Catch ex As Exception
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
        End Try
    End Sub

End Class
