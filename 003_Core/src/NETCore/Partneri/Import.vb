' Writes an imported partner's details into the contact tables. One UPDATE sets the company row
' addressed by the partner ID. Up to four further UPDATEs then write each non-empty e-mail or
' phone value into the contact-list table. Every text value passes through Zkratit first, so it is
' cut to its column limit before it is bound as a parameter. All commands run on the shared
' Database.Connection, and each is passed to Database.Close right after it executes.
Namespace NETCore.Partneri


    Public Class Import


        ''' <summary>
        ''' Issues UPDATE statements only, so the SYSTEM_KONTAKTY row with ID = IDPartnera must
        ''' already exist. Otherwise the first statement changes no rows, and ExecuteNonQuery raises
        ''' no error for that.
        ''' </summary>
        Public Shared Sub CreatePartner(ByVal IDPartnera As Integer, ByVal NazevFirmy As String, ByVal Ulice As String, ByVal Mesto As String, ByVal PSC As String, ByVal IDStat As Integer, ByVal ICO As String, _
                                        ByVal DIC As String, ByVal ICDPH As String, ByVal Email1 As String, ByVal Email2 As String, ByVal Telefon1 As String, ByVal Telefon2 As String, ByVal Poznamka As String, ByVal JePlatce As Boolean)

            Try
                ' IDStat, IDPartnera and the PlatceDPH flag are spliced into the SQL text as
                ' numbers, while every string field goes through a parameter. JePlatce True gives
                ' PlatceDPH=1 and False gives 0.
                Dim cmd As New SqlClient.SqlCommand(("UPDATE SYSTEM_KONTAKTY SET NazevFirmy=@NazevFirmy, " & _
                                                                                    "Ulice=@Ulice , " & _
                                                                                    "Mesto=@Mesto , " & _
                                                                                    "PSC=@PSC , " & _
                                                                                    "Stat=" & IDStat & " , " & _
                                                                                    "ICO=@ICO , " & _
                                                                                    "DIC=@DIC , " & _
                                                                                    "DIC_2=@DIC_2 , " & _
                                                                                    "Poznamka_1=@Poznamka_1 , " & _
                                                                                    "PlatceDPH=" & IIf(JePlatce = True, 1, 0) & " WHERE ID=" & IDPartnera), Database.Connection)
                ' Each number is the maximum length passed to Zkratit. For example, a
                ' 260-character company name is stored as its first 250 characters, and a Nothing
                ' value is stored as an empty string, not as NULL.
                cmd.Parameters.AddWithValue("@NazevFirmy", Zkratit(NazevFirmy, 250))
                cmd.Parameters.AddWithValue("@Ulice", Zkratit(Ulice, 100))
                cmd.Parameters.AddWithValue("@Mesto", Zkratit(Mesto, 80))
                cmd.Parameters.AddWithValue("@PSC", Zkratit(PSC, 15))
                cmd.Parameters.AddWithValue("@ICO", Zkratit(ICO, 20))
                cmd.Parameters.AddWithValue("@DIC", Zkratit(DIC, 20))
                ' ICDPH is written to the DIC_2 column with a 15-character limit, tighter than the
                ' 20 allowed for DIC.
                cmd.Parameters.AddWithValue("@DIC_2", Zkratit(ICDPH, 15))
                cmd.Parameters.AddWithValue("@Poznamka_1", Zkratit(Poznamka, 500))
                cmd.ExecuteNonQuery()
                Database.Close(cmd)

                ' A Nothing argument counts as empty. Any error reaches the caller, and the
                ' remaining contact entries are not written. Updates already
                ' executed stay, because no transaction wraps these commands.
                If Len(Email1) > 0 Then
                    ' The length test runs on the untrimmed text, so a value of only spaces still
                    ' passes and is written as an empty string. Database.NewID is called while the
                    ' SQL text is built, and its result becomes the WHERE ID value. The row gets
                    ' type 424, the partner's ID as KontaktID, and the value in two columns.
                    cmd = New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty_SeznamKontaktu  " & _
                                                    "SET TypKontaktuID=" & 424 & ", " & _
                                                    "KontaktID=" & IDPartnera & ", " & _
                                                    "ObsahKontaktu=@ObsahKontaktu, " & _
                                                    "ObsahKontaktu_Unicode=@ObsahKontaktu_Unicode " & _
                                                    "WHERE ID = " & Database.NewID("SYSTEM_Kontakty_SeznamKontaktu"), Database.Connection)
                    ' Trimming comes before the cut to 255, so surrounding spaces do not use up
                    ' the limit. The second column stores the same trimmed text after
                    ' df.STRING_UnicodeFormat, also cut to 255.
                    cmd.Parameters.AddWithValue("@ObsahKontaktu", Zkratit(Trim(Email1), 255))
                    cmd.Parameters.AddWithValue("@ObsahKontaktu_Unicode", Zkratit(df.STRING_UnicodeFormat(Trim(Email1), False), 255))
                    cmd.ExecuteNonQuery()
                    Database.Close(cmd)
                End If

                ' Same steps and the same type 424 as the first e-mail, with its own
                ' Database.NewID result.
                If Len(Email2) > 0 Then
                    cmd = New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty_SeznamKontaktu  " & _
                                                    "SET TypKontaktuID=" & 424 & ", " & _
                                                    "KontaktID=" & IDPartnera & ", " & _
                                                    "ObsahKontaktu=@ObsahKontaktu, " & _
                                                    "ObsahKontaktu_Unicode=@ObsahKontaktu_Unicode " & _
                                                    "WHERE ID = " & Database.NewID("SYSTEM_Kontakty_SeznamKontaktu"), Database.Connection)
                    cmd.Parameters.AddWithValue("@ObsahKontaktu", Zkratit(Trim(Email2), 255))
                    cmd.Parameters.AddWithValue("@ObsahKontaktu_Unicode", Zkratit(df.STRING_UnicodeFormat(Trim(Email2), False), 255))
                    cmd.ExecuteNonQuery()
                    Database.Close(cmd)
                End If

                ' Phone entries repeat the e-mail pattern with type 421 instead of 424.
                If Len(Telefon1) > 0 Then
                    cmd = New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty_SeznamKontaktu  " & _
                                                    "SET TypKontaktuID=" & 421 & ", " & _
                                                    "KontaktID=" & IDPartnera & ", " & _
                                                    "ObsahKontaktu=@ObsahKontaktu, " & _
                                                    "ObsahKontaktu_Unicode=@ObsahKontaktu_Unicode " & _
                                                    "WHERE ID = " & Database.NewID("SYSTEM_Kontakty_SeznamKontaktu"), Database.Connection)
                    cmd.Parameters.AddWithValue("@ObsahKontaktu", Zkratit(Trim(Telefon1), 255))
                    cmd.Parameters.AddWithValue("@ObsahKontaktu_Unicode", Zkratit(df.STRING_UnicodeFormat(Trim(Telefon1), False), 255))
                    cmd.ExecuteNonQuery()
                    Database.Close(cmd)
                End If

                ' Same as the first phone, again with a fresh Database.NewID value for the WHERE
                ' clause.
                If Len(Telefon2) > 0 Then
                    cmd = New SqlClient.SqlCommand("UPDATE SYSTEM_Kontakty_SeznamKontaktu  " & _
                                                    "SET TypKontaktuID=" & 421 & ", " & _
                                                    "KontaktID=" & IDPartnera & ", " & _
                                                    "ObsahKontaktu=@ObsahKontaktu, " & _
                                                    "ObsahKontaktu_Unicode=@ObsahKontaktu_Unicode " & _
                                                    "WHERE ID = " & Database.NewID("SYSTEM_Kontakty_SeznamKontaktu"), Database.Connection)
                    cmd.Parameters.AddWithValue("@ObsahKontaktu", Zkratit(Trim(Telefon2), 255))
                    cmd.Parameters.AddWithValue("@ObsahKontaktu_Unicode", Zkratit(df.STRING_UnicodeFormat(Trim(Telefon2), False), 255))
                    cmd.ExecuteNonQuery()
                    Database.Close(cmd)
                End If
            Catch
                ' A bare Throw passes the exception on with its original stack trace, so the Try
                ' adds no handling of its own.
                Throw
            End Try

        End Sub


        ''' <summary>
        ''' Returns "" for Nothing, the value unchanged when it fits, and otherwise its first
        ''' MaxDelka characters. For example, ("ABCDE", 3) gives "ABC" and ("AB", 3) gives "AB". A
        ''' negative MaxDelka makes Substring throw.
        ''' </summary>
        Private Shared Function Zkratit(ByVal Hodnota As String, ByVal MaxDelka As Integer) As String
            If Hodnota Is Nothing Then Return ""
            If Hodnota.Length > MaxDelka Then Return Hodnota.Substring(0, MaxDelka)
            Return Hodnota
        End Function


    End Class


End Namespace
