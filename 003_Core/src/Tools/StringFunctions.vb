' Spells a number out in Czech words. NumberToWord turns a dot into a comma, splits the input at
' the comma, and then takes the whole part apart from the largest group down: trillions, billions,
' millions, thousands, hundreds, tens and units. It appends one phrase for each non-zero group
' from the matching Get helper. For counts of ten or more, the group helpers call NumberToWord
' recursively to spell the count and then add the plural noun. The fraction is never spelled; its
' two digits are appended as hundredths after a separator.
Namespace Tools
''' <summary>
''' Ošetrení stringu. Ošetrení čísla
''' </summary>
Public Class StringFunctions

    ''' <summary>
    ''' Uses a single space as the separator, so "12,5" gives "Dvanáct 50/100".
    ''' </summary>
    Public Shared Function NumberToWord(ByVal Number As String) As String
        Return NumberToWord(Number, " ")
    End Function

    ''' <summary>
    ''' Convert number to the word
    ''' </summary>
    ''' <param name="Number">Nubmer to Convert</param>
    ''' <param name="Desetiny_Separator">Text separating decimal position</param>
    ''' <returns>Number as Word</returns>
    Public Shared Function NumberToWord(ByVal Number As String, ByVal Desetiny_Separator As String) As String
        If InStr(Number, ".") Then Number = Number.Replace(".", ",")
        Dim Number_Sta As Long = 0
        Dim Number_Desetiny As String = "0"
        Dim Desetiny As String = 0
        If InStr(Number, ",") Then
            Dim Casti() As String = Number.Split(",")
            ' The whole part is converted from string to Long, so a part that isn't numeric throws
            ' to the caller.
            Number_Sta = Casti(0)
            ' The fraction is padded on the right and cut to two digits: "12,5" gives "50" and
            ' "12,345" gives "34", truncated rather than rounded. Number_Desetiny keeps a leading
            ' zero, so ",05" prints "05/100".
            Number_Desetiny = Mid(Casti(1).PadRight(2, "0"), 1, 2)
            Desetiny = CLng(Mid(Casti(1).PadRight(2, "0"), 1, 2))
        Else
            Number_Sta = Number
        End If
        Dim Out As String = ""
        ' Each block gets its group count by integer division, spells it, and then removes that
        ' group. For example, 2345 gives "Dva Tisíce" and leaves 345, then "Tři Sta" leaves 45,
        ' then "Čtyřicet" leaves 5, and finally "Pět".
        If Number_Sta >= 1000000000000 Then
            Out &= " " & GetBiliony(Number_Sta \ 1000000000000)
            Number_Sta -= ((Number_Sta \ 1000000000000) * 1000000000000)
        End If
        If Number_Sta >= 1000000000 Then
            Out &= " " & GetMiliardy(Number_Sta \ 1000000000)
            Number_Sta -= ((Number_Sta \ 1000000000) * 1000000000)
        End If
        If Number_Sta >= 1000000 Then
            Out &= " " & GetMiliony(Number_Sta \ 1000000)
            Number_Sta -= ((Number_Sta \ 1000000) * 1000000)
        End If
        If Number_Sta >= 1000 Then
            Out &= " " & GetTisice(Number_Sta \ 1000)
            Number_Sta -= ((Number_Sta \ 1000) * 1000)
        End If
        If Number_Sta >= 100 Then
            Out &= " " & GetSta(Number_Sta \ 100)
            Number_Sta -= ((Number_Sta \ 100) * 100)
        End If
        ' Only 20 and above goes through the tens step. Values from 10 to 19 fall through to
        ' GetJednotky, which has their own words, so 14 gives "Čtrnáct".
        If Number_Sta >= 20 Then
            Out &= " " & GetDesitky(Number_Sta \ 10)
            Number_Sta -= ((Number_Sta \ 10) * 10)
        End If
        If Number_Sta > 0 Then
            Out &= " " & GetJednotky(Number_Sta)
            Number_Sta = 0
        End If
        ' The trim drops the leading space that each block adds. A whole part of 0 leaves Out
        ' empty, so "0" returns "" and "0,50" returns " 50/100" with the default separator.
        Out = Out.Replace("  ", " ").Trim
        ' A zero fraction such as "7,00" is left out entirely.
        If Desetiny > 0 Then Out = Out & Desetiny_Separator & Number_Desetiny & "/100"
        Return Out
    End Function

    ''' <summary>
    ''' Get biliony
    ''' </summary>
    ''' <param name="Pocet">Počet bilionů</param>
    ''' <returns>String</returns>
    Private Shared Function GetBiliony(ByVal Pocet As Long) As String
        Dim Out As String = ""
        If Pocet >= 10 Then
            Out &= NumberToWord(Pocet) & " "
        End If
        Select Case Pocet
            Case 1 To 9
                Select Case Pocet
                    Case 1 : Out &= "Jeden Bilión"
                    Case 2 : Out &= "Dva Bilióny"
                    Case 3 : Out &= "Tři Bilióny"
                    Case 4 : Out &= "Čtyři Bilióny"
                    Case 5 : Out &= "Pět Biliónů"
                    Case 6 : Out &= "Šest Biliónů"
                    Case 7 : Out &= "Sedm Biliónů"
                    Case 8 : Out &= "Osm Biliónů"
                    Case 9 : Out &= "Devět Biliónů"
                End Select
            Case Else
                Out &= "Biliónů"
        End Select
        Return Out
    End Function

    ''' <summary>
    ''' Get miliardy
    ''' </summary>
    ''' <param name="Pocet">Počet miliard</param>
    ''' <returns>String</returns>
    Private Shared Function GetMiliardy(ByVal Pocet As Long) As String
        Dim Out As String = ""
        If Pocet >= 10 Then
            Out &= NumberToWord(Pocet) & " "
        End If
        Select Case Pocet
            Case 1 To 9
                Select Case Pocet
                    Case 1 : Out &= "Jedna Miliarda"
                    Case 2 : Out &= "Dvě Miliardy"
                    Case 3 : Out &= "Tři Miliardy"
                    Case 4 : Out &= "Čtyři Miliardy"
                    Case 5 : Out &= "Pět Miliard"
                    Case 6 : Out &= "Šest Miliard"
                    Case 7 : Out &= "Sedm Miliard"
                    Case 8 : Out &= "Osm Miliard"
                    Case 9 : Out &= "Devět Miliard"
                End Select
            Case Else
                Out &= "Miliard"
        End Select
        Return Out
    End Function

    ''' <summary>
    ''' Gez miliony
    ''' </summary>
    ''' <param name="Pocet">Počet milionů</param>
    ''' <returns>String</returns>
    Private Shared Function GetMiliony(ByVal Pocet As Long) As String
        Dim Out As String = ""
        If Pocet >= 10 Then
            Out &= NumberToWord(Pocet) & " "
        End If
        Select Case Pocet
            Case 1 To 9
                Select Case Pocet
                    Case 1 : Out &= "Jeden Milión"
                    Case 2 : Out &= "Dva Milióny"
                    Case 3 : Out &= "Tři Milióny"
                    Case 4 : Out &= "Čtyři Milióny"
                    Case 5 : Out &= "Pět Miliónů"
                    Case 6 : Out &= "Šest Miliónů"
                    Case 7 : Out &= "Sedm Miliónů"
                    Case 8 : Out &= "Osm Miliónů"
                    Case 9 : Out &= "Devět Miliónů"
                End Select
            Case Else
                Out &= "Miliónů"
        End Select
        Return Out
    End Function

    ''' <summary>
    ''' Get Tisice
    ''' </summary>
    ''' <param name="Pocet">Pocet tisíču</param>
    ''' <returns>String</returns>
    Private Shared Function GetTisice(ByVal Pocet As Long) As String
        Dim Out As String = ""
        If Pocet >= 10 Then
            Out &= NumberToWord(Pocet) & " "
        End If
        Select Case Pocet
            Case 1 To 9
                Select Case Pocet
                    Case 1 : Out &= "Jeden Tisíc"
                    Case 2 : Out &= "Dva Tisíce"
                    Case 3 : Out &= "Tři Tisíce"
                    Case 4 : Out &= "Čtyři Tisíce"
                    Case 5 : Out &= "Pět Tisíc"
                    Case 6 : Out &= "Šest Tisíc"
                    Case 7 : Out &= "Sedm Tisíc"
                    Case 8 : Out &= "Osm Tisíc"
                    Case 9 : Out &= "Devět Tisíc"
                End Select
            Case Else
                Out &= "Tisíc"
        End Select
        Return Out
    End Function

    ''' <summary>
    ''' Get sty
    ''' </summary>
    ''' <param name="Pocet">Počet stovek</param>
    ''' <returns>String</returns>
    Private Shared Function GetSta(ByVal Pocet As Long) As String
        Select Case Pocet
            Case 1 To 9
                Select Case Pocet
                    Case 1 : Return "Jedno Sto"
                    Case 2 : Return "Dvě Sta"
                    Case 3 : Return "Tři Sta"
                    Case 4 : Return "Čtyři Sta"
                    Case 5 : Return "Pět Set"
                    Case 6 : Return "Šest Set"
                    Case 7 : Return "Sedm Set"
                    Case 8 : Return "Osm Set"
                    Case 9 : Return "Devět Set"
                End Select
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Get desítky
    ''' </summary>
    ''' <param name="Pocet">Počet desítek</param>
    ''' <returns>String</returns>
    Private Shared Function GetDesitky(ByVal Pocet As Long) As String
        Select Case Pocet
            Case 1 To 9
                Select Case Pocet
                    Case 1 : Return "Deset"
                    Case 2 : Return "Dvacet"
                    Case 3 : Return "Třicet"
                    Case 4 : Return "Čtyřicet"
                    Case 5 : Return "Padesát"
                    Case 6 : Return "Šedesát"
                    Case 7 : Return "Sedmdesát"
                    Case 8 : Return "Osmdesát"
                    Case 9 : Return "Devadesát"
                End Select
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Get jednotky
    ''' </summary>
    ''' <param name="Pocet">Počet jednotek</param>
    ''' <returns>String</returns>
    Private Shared Function GetJednotky(ByVal Pocet As Long) As String
        Select Case Pocet
            Case 1 To 19
                Select Case Pocet
                    Case 1 : Return "Jedna"
                    Case 2 : Return "Dva"
                    Case 3 : Return "Tři"
                    Case 4 : Return "Čtyři"
                    Case 5 : Return "Pět"
                    Case 6 : Return "Šest"
                    Case 7 : Return "Sedm"
                    Case 8 : Return "Osm"
                    Case 9 : Return "Devět"
                    Case 10 : Return "Deset"
                    Case 11 : Return "Jedenáct"
                    Case 12 : Return "Dvanáct"
                    Case 13 : Return "Třináct"
                    Case 14 : Return "Čtrnáct"
                    Case 15 : Return "Patnáct"
                    Case 16 : Return "Šestnáct"
                    Case 17 : Return "Sedmnáct"
                    Case 18 : Return "Osmnáct"
                    Case 19 : Return "Devatenáct"
                End Select
            Case Else
                Return ""
        End Select
    End Function


End Class
End Namespace
