Option Compare Binary
Option Explicit On

Namespace Setting

#Region "CLASS PartnersSetting"
    ''' <summary>
    ''' Třída pro ovládání nastavení ohledně partnerů
    ''' </summary>
    Public Class SettingForPartneri

#Region "Credits"

        ''' <summary>
        ''' Velikost kredity zakaznika jako procenta navýšení. EG nastavil bych 10 pokud chci pri vyplni kredity 10000 aby kredit byl 11000,-. Výchozí nastavení je 100%
        ''' </summary>
        ''' <value>nastavena procenta  (100.35)</value>
        ''' <returns>Aktuální nastavení  (100.35)</returns>
        Public Shared Property KreditZakaznika() As Double
            Get
                Dim pCmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 1009959901", NETCore.Database.Connection)
                Dim Out As Double = NETCore.Database.cSysnum(pCmd.ExecuteScalar & "")
                ' Because any value that parses to 0 is replaced, 0 cannot be stored and read
                ' back. Setting 0 and then reading gives 100.
                If Out = 0 Then Out = 100 'pokud není nstaven tak vracím jako default 100%
                NETCore.Database.Close(pCmd)
                Return Out
            End Get

            Set(ByVal Value As Double)

                ' The default is passed as the number 100, not as text as in the other settings.
                Service.VerifySetID(1009959901, 100) ' default 100% navyseni

                ' Written through cSQLnum and read back through cSysnum. A change to the number
                ' format of one has to be matched in the other.
                Dim pCmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(Value) & "' where SET_ID = 1009959901", NETCore.Database.Connection)
                pCmd.ExecuteNonQuery()
                NETCore.Database.Close(pCmd)

            End Set
        End Property

        ''' <summary>
        ''' Velikost kredity zakaznika jako procenta navýšení. EG nastavil bych 10 pokud chci pri vyplni kredity 10,000 aby kredit byl 11,000,-. Výchozí nastavení je 100%. 
        ''' Toto nastaveni se pouziju pokud kredit je vetsi, nez prosly vcetne doby splatnosti. 
        ''' </summary>
        ''' <value>nastavena procenta  (100.35)</value>
        ''' <returns>Aktuální nastavení  (100.35)</returns>
        Public Shared Property KreditZakaznikaPoSplatnosti() As Double
            Get
                Dim pCmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 1009959902", NETCore.Database.Connection)
                Dim Out As Double = NETCore.Database.cSysnum(pCmd.ExecuteScalar & "")
                ' As above, a stored 0 reads back as 100.
                If Out = 0 Then Out = 100 'pokud není nstaven tak vracím jako default 100%
                NETCore.Database.Close(pCmd)
                Return Out
            End Get

            Set(ByVal Value As Double)

                Service.VerifySetID(1009959902, 100) ' default 100% navyseni

                Dim pCmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & NETCore.Database.cSQLnum(Value) & "' where SET_ID = 1009959902", NETCore.Database.Connection)
                pCmd.ExecuteNonQuery()
                NETCore.Database.Close(pCmd)

            End Set
        End Property

#End Region

    End Class
#End Region
End Namespace
