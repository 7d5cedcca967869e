' Looks up one account row in UCTO_Predkontace by its number over an ADODB connection and turns
' its numeric code columns into an Ucet structure with enum and flag fields. Callers get an
' Informace either from DefaultInstance, which uses the current connection, or from
' CustomInstance, which uses a connection they pass in, and then call GetTypUctu. The method opens
' a recordset, copies fields only if a row came back, and closes the recordset.
Namespace Ucto
    Public Class Informace
        Private ADO As ADODB.Connection
        ''' <summary>
        ''' Every read of this property builds a new Informace on CurrentConnection.mdCurrent.ADO,
        ''' so nothing is cached between calls.
        ''' </summary>
        Public Shared ReadOnly Property DefaultInstance As Informace
            Get
                Return New Informace(CurrentConnection.mdCurrent.ADO)
            End Get
        End Property

        Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Informace
            Get
                Return New Informace(AdoCn)
            End Get
        End Property

        ''' <summary>
        ''' The connection is stored as given, and GetTypUctu opens its recordset on it, so it must
        ''' be open before that call.
        ''' </summary>
        Public Sub New(ByVal AdoCn As ADODB.Connection)
            Me.ADO = AdoCn
        End Sub

        Public Function GetTypUctu(ByVal Ucet As String) As Ucet
            ' Ucet is a structure, so Nothing yields defaults: Nothing strings, zero integers,
            ' zero enums (matching no member) and False flags; an unknown account returns exactly
            ' this.
            Dim ret As Ucet = Nothing

            Dim rsI As New ADODB.Recordset
            ' Both the column and the argument are trimmed, and single quotes are doubled for the
            ' SQL literal, so " O'1 " is matched as 'O''1'; only the first returned row is read.
            rsI.Open("SELECT * from UCTO_Predkontace WHERE rtrim(ltrim(Cislo))='" & Replace(Trim(Ucet), "'", "''") & "'", ADO, 2, 3)
            If Not rsI.EOF Then
                ' Appending "" turns a Null column into a string before Trim.
                ret.Nazev = Trim(rsI("Nazev").Value & "")
                ' Val of a Null or non-numeric column gives 0, so a code outside 1 to 4 leaves Typ
                ' at 0; the same holds for Druh and Poddruh below.
                If Val(rsI("ID_TypUctu").Value & "") = 1 Then
                    ret.Typ = TypUctu.Rozvahovy
                ElseIf Val(rsI("ID_TypUctu").Value & "") = 2 Then
                    ret.Typ = TypUctu.Vysledovkovy
                ElseIf Val(rsI("ID_TypUctu").Value & "") = 3 Then
                    ret.Typ = TypUctu.Zaverkovy
                ElseIf Val(rsI("ID_TypUctu").Value & "") = 4 Then
                    ret.Typ = TypUctu.Podrozvahovy
                End If

                If Val(rsI("ID_DruhUctu").Value & "") = 1 Then
                    ret.Druh = DruhUctu.Aktivni
                ElseIf Val(rsI("ID_DruhUctu").Value & "") = 2 Then
                    ret.Druh = DruhUctu.Pasivni
                ElseIf Val(rsI("ID_DruhUctu").Value & "") = 3 Then
                    ret.Druh = DruhUctu.Nakladovy
                ElseIf Val(rsI("ID_DruhUctu").Value & "") = 4 Then
                    ret.Druh = DruhUctu.Vynosovy
                ElseIf Val(rsI("ID_DruhUctu").Value & "") = 5 Then
                    ret.Druh = DruhUctu.Zaverkovy_MD
                ElseIf Val(rsI("ID_DruhUctu").Value & "") = 6 Then
                    ret.Druh = DruhUctu.Zaverkovy_DL
                ElseIf Val(rsI("ID_DruhUctu").Value & "") = 7 Then
                    ret.Druh = DruhUctu.Podrozvahovy_MD
                ElseIf Val(rsI("ID_DruhUctu").Value & "") = 8 Then
                    ret.Druh = DruhUctu.Podrozvahovy_DL
                End If

                If Val(rsI("ID_PodDruhUctu").Value & "") = 1 Then
                    ret.Poddruh = PoddruhUctu.SledovatSaldo
                ElseIf Val(rsI("ID_PodDruhUctu").Value & "") = 2 Then
                    ret.Poddruh = PoddruhUctu.NesledovatSaldo
                ElseIf Val(rsI("ID_PodDruhUctu").Value & "") = 3 Then
                    ret.Poddruh = PoddruhUctu.OvlivnujeDP
                ElseIf Val(rsI("ID_PodDruhUctu").Value & "") = 4 Then
                    ret.Poddruh = PoddruhUctu.NeovlicnujeDP
                End If

                ' Only a value of exactly 1 sets the flag; 0, 2 or Null all give False.
                If Val(rsI("JeOpravkovy").Value & "") = 1 Then
                    ret.JeOpravkovy = True
                Else
                    ret.JeOpravkovy = False
                End If

                If Val(rsI("JeVnitropodnikovy").Value & "") = 1 Then
                    ret.JeVnitropodnikovy = True
                Else
                    ret.JeVnitropodnikovy = False
                End If

                If Val(rsI("JeTechnicky").Value & "") = 1 Then
                    ret.JeTechnicky = True
                Else
                    ret.JeTechnicky = False
                End If

                ' A Null row reference becomes 0 here.
                ret.IDRadek_Rozvaha = Val(rsI("IDRadek_Rozvaha").Value & "")
                ret.IDRadek_Vysledovka = Val(rsI("IDRadek_Vysledovka").Value & "")
            End If
            rsI.Close()
            rsI = Nothing

            Return ret
        End Function

        ''' <summary>
        ''' Member values equal the ID_DruhUctu codes that GetTypUctu tests.
        ''' </summary>
        Public Enum DruhUctu
            Aktivni = 1
            Pasivni = 2
            Nakladovy = 3
            Vynosovy = 4
            Zaverkovy_MD = 5
            Zaverkovy_DL = 6
            Podrozvahovy_MD = 7
            Podrozvahovy_DL = 8
        End Enum

        Public Enum PoddruhUctu
            SledovatSaldo = 1
            NesledovatSaldo = 2
            OvlivnujeDP = 3
            NeovlicnujeDP = 4
        End Enum

        Public Enum TypUctu
            Rozvahovy = 1
            Vysledovkovy = 2
            Zaverkovy = 3
            Podrozvahovy = 4
        End Enum

        ''' <summary>
        ''' GetTypUctu never assigns i, so it stays Nothing in the returned value.
        ''' </summary>
        Public Structure Ucet
            Public i As String
            Public Nazev As String

            Public IDRadek_Vysledovka As Integer
            Public IDRadek_Rozvaha As Integer

            Public Typ As TypUctu
            Public Druh As DruhUctu
            Public Poddruh As PoddruhUctu

            Public JeOpravkovy As Boolean

            Public JeVnitropodnikovy As Boolean
            Public JeTechnicky As Boolean
        End Structure
    End Class
End Namespace
