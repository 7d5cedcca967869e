' Sets and clears lock flags on accounting journal rows in UCTO_Denik and on the header rows they
' belong to (DOKLADY, DOKLADY_Prijemky, DOKLADY_Uhrady), and reads that lock state back. Every
' method builds an UPDATE or SELECT string by concatenating the integer ID, then runs it through
' the ADODB connection given to the constructor. Lock methods stamp the server date and
' CurrentConnection.User.ID, and unlock methods clear the date. For documents in DOKLADY, locking
' and unlocking also go on to DPH.Zamek on the same connection, with a three-step progress report
' around the calls.
Namespace Ucto
Public Class Zamek
  ''' <summary>
  ''' Connection that every query on this instance runs on. It is set once in the constructor and
  ''' never replaced.
  ''' </summary>
  Private ADO As ADODB.Connection = Nothing

  Public Sub New(AdoCn As ADODB.Connection)
    ADO = AdoCn
  End Sub

  ''' <summary>
  ''' Builds a new instance on each access, bound to whatever CurrentConnection.ADO holds at that
  ''' moment. Nothing is cached.
  ''' </summary>
  Public Shared ReadOnly Property DefaultInstance() As Zamek
    Get
      Return New Zamek(CurrentConnection.ADO)
    End Get
  End Property

  ''' <summary>
  ''' Same as DefaultInstance but with a connection the caller chooses. DPH.Zamek is reached this
  ''' way below, so both lock updates use one connection.
  ''' </summary>
  Public Shared ReadOnly Property CustomInstance(AdoCn As ADODB.Connection) As Zamek
    Get
      Return New Zamek(AdoCn)
    End Get
  End Property

  ''' <summary>
  ''' Locks one document in three steps, each preceded by a progress call counting 1 to 3 of 3:
  ''' first its own journal rows, then its DOKLADY header, then the DPH side through DPH.Zamek. The
  ''' final parameterless RaiseProgress call follows the third step.
  ''' </summary>
  Public Sub UzamknoutDoklad(IDDoklad As Integer)
    Dim RS As New ADODB.Recordset
    NETCore.UserInterface.MainForm.GetNew.RaiseProgress(3, 1, "Uzamčení záznamů")
    ' Only journal rows tied to the document alone are touched. A row with an ID_Prijemka or
    ' ID_Uhrada other than null or -1 is left for the receipt or payment methods. The Uzamceno=0
    ' filter makes a repeated call change nothing, so an existing lock keeps its first date and
    ' user.
    RS.Open("UPDATE UCTO_Denik SET " & _
            "   Uzamceno = 1, " & _
            "       Uzamceno_Datum = GetDate(), " & _
            "       Uzamceno_IDUzivatel = " & CurrentConnection.User.ID & _
            " FROM " & _
            "  UCTO_Denik WHERE " & _
            " isnull(Uzamceno,0)=0 AND " & _
            "       ID_Doklad=" & IDDoklad & " AND " & _
            "       isnull(ID_Prijemka,-1)=-1 AND " & _
            "       isnull(ID_Uhrada,-1)=-1 ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    NETCore.UserInterface.MainForm.GetNew.RaiseProgress(3, 2, "Uzamčení záznamů")
    ' Same guard on the header: if UCT_Zamek is already set, the row is skipped and its date and
    ' user are not overwritten.
    RS.Open("UPDATE DOKLADY SET " & _
            "   UCT_Zamek = 1, " & _
            "       UCT_Zamek_Datum = GetDate(), " & _
            "       UCT_Zamek_IDUzivatel = " & CurrentConnection.User.ID & _
            " FROM " & _
            "  DOKLADY WHERE " & _
            " isnull(UCT_Zamek,0)=0 AND " & _
            "       ID=" & IDDoklad & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    NETCore.UserInterface.MainForm.GetNew.RaiseProgress(3, 3, "Uzamčení záznamů")
    ' Passing ADO instead of using DefaultInstance keeps the DPH lock on this instance's
    ' connection.
    DPH.Zamek.CustomInstance(ADO).UzamknoutDoklad(IDDoklad)
    NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
  End Sub

  ''' <summary>
  ''' Filters journal rows by ID_Prijemka and updates DOKLADY_Prijemky, the same column and table
  ''' that UzamknoutPrijemku uses, so both methods issue identical SQL for the same ID. No progress
  ''' is reported here and DPH.Zamek is not called.
  ''' </summary>
  Public Sub UzamknoutVydejku(IDVydejka As Integer)
    Dim RS As New ADODB.Recordset
    RS.Open("UPDATE UCTO_Denik SET " & _
            "   Uzamceno = 1, " & _
            "       Uzamceno_Datum = GetDate(), " & _
            "       Uzamceno_IDUzivatel = " & CurrentConnection.User.ID & _
            " FROM " & _
            "  UCTO_Denik WHERE " & _
            " isnull(Uzamceno,0)=0 AND " & _
            "       ID_Prijemka=" & IDVydejka & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    RS.Open("UPDATE DOKLADY_Prijemky SET " & _
            "   UCT_Zamek = 1, " & _
            "       UCT_Zamek_Datum = GetDate(), " & _
            "       UCT_Zamek_IDUzivatel = " & CurrentConnection.User.ID & _
            " FROM " & _
            "  DOKLADY_Prijemky WHERE " & _
            " isnull(UCT_Zamek,0)=0 AND " & _
            "       ID=" & IDVydejka & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
  End Sub

  Public Sub UzamknoutPrijemku(IDPrijemka As Integer)
    Dim RS As New ADODB.Recordset
    RS.Open("UPDATE UCTO_Denik SET " & _
            "   Uzamceno = 1, " & _
            "       Uzamceno_Datum = GetDate(), " & _
            "       Uzamceno_IDUzivatel = " & CurrentConnection.User.ID & _
            " FROM " & _
            "  UCTO_Denik WHERE " & _
            " isnull(Uzamceno,0)=0 AND " & _
            "       ID_Prijemka=" & IDPrijemka & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    RS.Open("UPDATE DOKLADY_Prijemky SET " & _
            "   UCT_Zamek = 1, " & _
            "       UCT_Zamek_Datum = GetDate(), " & _
            "       UCT_Zamek_IDUzivatel = " & CurrentConnection.User.ID & _
            " FROM " & _
            "  DOKLADY_Prijemky WHERE " & _
            " isnull(UCT_Zamek,0)=0 AND " & _
            "       ID=" & IDPrijemka & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
  End Sub

  ''' <summary>
  ''' Locks journal rows linked through ID_Uhrada and then the matching DOKLADY_Uhrady row, in each
  ''' case only where no lock is set yet. Unlike UzamknoutDoklad, it reports no progress.
  ''' </summary>
  Public Sub UzamknoutUhradu(IDUhrada As Integer)
    Dim RS As New ADODB.Recordset
    RS.Open("UPDATE UCTO_Denik SET " & _
            "   Uzamceno = 1, " & _
            "       Uzamceno_Datum = GetDate(), " & _
            "       Uzamceno_IDUzivatel = " & CurrentConnection.User.ID & _
            " FROM " & _
            "  UCTO_Denik WHERE " & _
            " isnull(Uzamceno,0)=0 AND " & _
            "       ID_Uhrada=" & IDUhrada & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    RS.Open("UPDATE DOKLADY_Uhrady SET " & _
            "   UCT_Zamek = 1, " & _
            "       UCT_Zamek_Datum = GetDate(), " & _
            "       UCT_Zamek_IDUzivatel = " & CurrentConnection.User.ID & _
            " FROM " & _
            "  DOKLADY_Uhrady WHERE " & _
            " isnull(UCT_Zamek,0)=0 AND " & _
            "       ID=" & IDUhrada & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
  End Sub

  ''' <summary>
  ''' Mirror of UzamknoutDoklad, with the same three progress steps and the same choice of journal
  ''' rows, ending with DPH.Zamek.OdemknoutDoklad.
  ''' </summary>
  Public Sub OdemknoutDoklad(IDDoklad As Integer)
    Dim RS As New ADODB.Recordset
    NETCore.UserInterface.MainForm.GetNew.RaiseProgress(3, 1, "Odemčení záznamů")
    ' Here a journal row counts as locked for any nonzero Uzamceno, not just 1. The user column is
    ' reset to -1 and the date to null.
    RS.Open("UPDATE UCTO_Denik SET " & _
            "   Uzamceno = 0, " & _
            "       Uzamceno_Datum = null, " & _
            "       Uzamceno_IDUzivatel = -1" & _
            " FROM " & _
            "  UCTO_Denik WHERE " & _
            " isnull(Uzamceno,0)<>0 AND " & _
            "       ID_Doklad=" & IDDoklad & " AND " & _
            "       isnull(ID_Prijemka,-1)=-1 AND " & _
            "       isnull(ID_Uhrada,-1)=-1 ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    NETCore.UserInterface.MainForm.GetNew.RaiseProgress(3, 2, "Odemčení záznamů")
    ' Unlike the journal rows, the header keeps a user ID after unlocking. UCT_Zamek_IDUzivatel is
    ' set to the current user while UCT_Zamek_Datum becomes null, so IDUzamknul with a TypVazby
    ' then reports the user who unlocked.
    RS.Open("UPDATE    DOKLADY SET " & _
            "   UCT_Zamek = 0, " & _
            "       UCT_Zamek_Datum = null, " & _
            "       UCT_Zamek_IDUzivatel = " & CurrentConnection.User.ID & _
            " FROM " & _
            "  DOKLADY WHERE " & _
            " isnull(UCT_Zamek,0)<>0 AND " & _
            "       ID=" & IDDoklad & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    NETCore.UserInterface.MainForm.GetNew.RaiseProgress(3, 3, "Odemčení záznamů")
    DPH.Zamek.CustomInstance(ADO).OdemknoutDoklad(IDDoklad)
    NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
  End Sub

  ''' <summary>
  ''' Like UzamknoutVydejku, this works on ID_Prijemka and DOKLADY_Prijemky, matching
  ''' OdemknoutPrijemku. The header's user column receives the current user ID.
  ''' </summary>
  Public Sub OdemknoutVydejku(IDVydejka As Integer)
    Dim RS As New ADODB.Recordset
    RS.Open("UPDATE UCTO_Denik SET " & _
            "   Uzamceno = 0, " & _
            "       Uzamceno_Datum = null, " & _
            "       Uzamceno_IDUzivatel = -1" & _
            " FROM " & _
            "  UCTO_Denik WHERE " & _
            " isnull(Uzamceno,0)<>0 AND " & _
            "       ID_Prijemka=" & IDVydejka & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    RS.Open("UPDATE    DOKLADY_Prijemky SET " & _
            "   UCT_Zamek = 0, " & _
            "       UCT_Zamek_Datum = null, " & _
            "       UCT_Zamek_IDUzivatel = " & CurrentConnection.User.ID & _
            " FROM " & _
            "  DOKLADY_Prijemky WHERE " & _
            " isnull(UCT_Zamek,0)<>0 AND " & _
            "       ID=" & IDVydejka & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
  End Sub

  Public Sub OdemknoutPrijemku(IDPrijemka As Integer)
    Dim RS As New ADODB.Recordset
    RS.Open("UPDATE UCTO_Denik SET " & _
            "   Uzamceno = 0, " & _
            "       Uzamceno_Datum = null, " & _
            "       Uzamceno_IDUzivatel = -1" & _
            " FROM " & _
            "  UCTO_Denik WHERE " & _
            " isnull(Uzamceno,0)<>0 AND " & _
            "       ID_Prijemka=" & IDPrijemka & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    RS.Open("UPDATE    DOKLADY_Prijemky SET " & _
            "   UCT_Zamek = 0, " & _
            "       UCT_Zamek_Datum = null, " & _
            "       UCT_Zamek_IDUzivatel = " & CurrentConnection.User.ID & _
            " FROM " & _
            "  DOKLADY_Prijemky WHERE " & _
            " isnull(UCT_Zamek,0)<>0 AND " & _
            "       ID=" & IDPrijemka & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
  End Sub

  Public Sub OdemknoutUhradu(IDUhrada As Integer)
    Dim RS As New ADODB.Recordset
    RS.Open("UPDATE UCTO_Denik SET " & _
            "   Uzamceno = 0, " & _
            "       Uzamceno_Datum = null, " & _
            "       Uzamceno_IDUzivatel = -1" & _
            " FROM " & _
            "  UCTO_Denik WHERE " & _
            " isnull(Uzamceno,0)<>0 AND " & _
            "       ID_Uhrada=" & IDUhrada & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
    RS.Open("UPDATE    DOKLADY_Uhrady SET " & _
            "   UCT_Zamek = 0, " & _
            "       UCT_Zamek_Datum = null, " & _
            "       UCT_Zamek_IDUzivatel = " & CurrentConnection.User.ID & _
            " FROM " & _
            "  DOKLADY_Uhrady WHERE " & _
            " isnull(UCT_Zamek,0)<>0 AND " & _
            "       ID=" & IDUhrada & " ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
  End Sub

  ''' <summary>
  ''' Locks a single journal row by its own ID without touching any header row. A row that is
  ''' already locked keeps its stamp.
  ''' </summary>
  Public Sub Uzamknout(IDZaznam As Integer)
    Dim RS As New ADODB.Recordset
    RS.Open("UPDATE UCTO_Denik SET " & _
            "   Uzamceno = 1, " & _
            "       Uzamceno_Datum = GetDate(), " & _
            "       Uzamceno_IDUzivatel = " & CurrentConnection.User.ID & _
            " FROM " & _
            "  UCTO_Denik WHERE " & _
            " isnull(Uzamceno,0)=0 AND " & _
            "       ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
  End Sub

  ''' <summary>
  ''' Clears the lock on a single journal row by ID. The header row it belongs to stays as it is, so
  ''' the header and the row can disagree afterwards.
  ''' </summary>
  Public Sub Odemknout(IDZaznam As Integer)
    Dim RS As New ADODB.Recordset
    RS.Open("UPDATE UCTO_Denik SET " & _
            "   Uzamceno = 0, " & _
            "       Uzamceno_Datum = null, " & _
            "       Uzamceno_IDUzivatel = -1" & _
            " FROM " & _
            "  UCTO_Denik WHERE " & _
            " isnull(Uzamceno,0)<>0 AND " & _
            "       ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
  End Sub

  ''' <summary>
  ''' Default property, so an instance can be indexed directly by a journal row ID. It returns _NA
  ''' when no row has that ID.
  ''' </summary>
  Default Public ReadOnly Property Uzamceno(IDZaznam As Integer) As Enums.StavZamku
    Get
      Dim RS As New ADODB.Recordset
      RS.Open("SELECT * from UCTO_Denik WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
      If RS.EOF = False Then
        ' A null flag becomes an empty string, and Val gives 0, so it reads as Odemceno. Only
        ' exactly 1 counts as Uzamceno: a stored 2 reads as Odemceno here, although the unlock
        ' methods treat any nonzero value as locked.
        If Val((RS.Fields("Uzamceno").Value) & "") = 1 Then
          Uzamceno = Enums.StavZamku.Uzamceno
        Else
          Uzamceno = Enums.StavZamku.Odemceno
        End If
      Else
        Uzamceno = Enums.StavZamku._NA
      End If
      RS.Close()
      RS = Nothing
    End Get
  End Property

  ''' <summary>
  ''' Overload that reads the header row instead of a journal row, with the table chosen by
  ''' TypVazby.
  ''' </summary>
  Default Public ReadOnly Property Uzamceno(IDZaznam As Integer, TypVazby As Enums.TypVazbyDeniku) As Enums.StavZamku
    Get
      Dim RS As New ADODB.Recordset
      Select Case TypVazby
        ' Doklad and Zapocet links both resolve to DOKLADY.
        Case Enums.TypVazbyDeniku.VazbaNa_Doklad, Enums.TypVazbyDeniku.VazbaNa_Zapocet
          RS.Open("SELECT * from DOKLADY WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Case Enums.TypVazbyDeniku.VazbaNa_VydejPrijem
          RS.Open("SELECT * from DOKLADY_Prijemky WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Case Enums.TypVazbyDeniku.VazbaNa_Uhradu
          RS.Open("SELECT * from DOKLADY_Uhrady WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        ' Any other link type returns _NA before a recordset is opened, so there is nothing to
        ' close.
        Case Else
          Return Enums.StavZamku._NA
      End Select
      If RS.EOF = False Then
        If Val((RS.Fields("UCT_Zamek").Value) & "") = 1 Then
          Uzamceno = Enums.StavZamku.Uzamceno
        Else
          Uzamceno = Enums.StavZamku.Odemceno
        End If
      Else
        Uzamceno = Enums.StavZamku._NA
      End If
      RS.Close()
      RS = Nothing
    End Get
  End Property


  ''' <summary>
  ''' Returns the user stamp of a journal row, or -1 when the ID is not found.
  ''' </summary>
  Public ReadOnly Property IDUzamknul(IDZaznam As Integer) As Integer
    Get
      Dim RS As New ADODB.Recordset
      RS.Open("SELECT * from UCTO_Denik WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
      If RS.EOF = False Then
        ' Val returns a Double, which is narrowed to Integer. A null column yields 0, not -1,
        ' whereas a row cleared by Odemknout holds -1.
        IDUzamknul = Val((RS.Fields("Uzamceno_IDUzivatel").Value) & "")
      Else
        IDUzamknul = -1
      End If
      RS.Close()
      RS = Nothing
    End Get
  End Property

  ''' <summary>
  ''' Same as the one-argument form, but against the header tables. An unsupported TypVazby returns
  ''' -1 without running a query.
  ''' </summary>
  Public ReadOnly Property IDUzamknul(IDZaznam As Integer, TypVazby As Enums.TypVazbyDeniku) As Integer
    Get
      Dim RS As New ADODB.Recordset
      Select Case TypVazby
        Case Enums.TypVazbyDeniku.VazbaNa_Doklad, Enums.TypVazbyDeniku.VazbaNa_Zapocet
          RS.Open("SELECT * from DOKLADY WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Case Enums.TypVazbyDeniku.VazbaNa_VydejPrijem
          RS.Open("SELECT * from DOKLADY_Prijemky WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Case Enums.TypVazbyDeniku.VazbaNa_Uhradu
          RS.Open("SELECT * from DOKLADY_Uhrady WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Case Else
          Return -1
      End Select

      If RS.EOF = False Then
        IDUzamknul = Val((RS.Fields("UCT_Zamek_IDUzivatel").Value) & "")
      Else
        IDUzamknul = -1
      End If
      RS.Close()
      RS = Nothing
    End Get
  End Property

  ''' <summary>
  ''' When the ID is not found the property is never assigned, so it returns the default Date value.
  ''' </summary>
  Public ReadOnly Property DatumUzamceni(IDZaznam As Integer) As Date
    Get
      Dim RS As New ADODB.Recordset
      RS.Open("SELECT * from UCTO_Denik WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
      If RS.EOF = False Then
        ' The value is turned into text first, so a null date reaches DateTimeFromString as an
        ' empty string.
        DatumUzamceni = DateTime.DateTimeFromString(RS.Fields("Uzamceno_Datum").Value & "")
      End If
      RS.Close()
      RS = Nothing
    End Get
  End Property

  ''' <summary>
  ''' Header-table variant. An unsupported TypVazby returns Nothing, which for Date is its default
  ''' value, the same result as a missing row.
  ''' </summary>
  Public ReadOnly Property DatumUzamceni(IDZaznam As Integer, TypVazby As Enums.TypVazbyDeniku) As Date
    Get
      Dim RS As New ADODB.Recordset
      Select Case TypVazby
        Case Enums.TypVazbyDeniku.VazbaNa_Doklad, Enums.TypVazbyDeniku.VazbaNa_Zapocet
          RS.Open("SELECT * from DOKLADY WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Case Enums.TypVazbyDeniku.VazbaNa_VydejPrijem
          RS.Open("SELECT * from DOKLADY_Prijemky WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Case Enums.TypVazbyDeniku.VazbaNa_Uhradu
          RS.Open("SELECT * from DOKLADY_Uhrady WHERE ID=" & IDZaznam, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Case Else
          Return Nothing
      End Select

      If RS.EOF = False Then
        DatumUzamceni = DateTime.DateTimeFromString(RS.Fields("UCT_Zamek_Datum").Value & "")
      End If
      RS.Close()
      RS = Nothing
    End Get
  End Property

End Class
End Namespace
