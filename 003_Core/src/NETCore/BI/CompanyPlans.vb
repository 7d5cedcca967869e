' Reads sales plan figures for business-intelligence reports from the BI plan tables. Each plan
' property builds a SQL query from its year, month, branch or salesman arguments and opens a
' reader on the shared Database connection. It copies the first row's PlanValue, PlanProfit and
' PlanServices into a CompanyPlanItem, then closes the reader and command in Finally through
' Database.Close. A found row gives a Valid item. No row or a failure gives an empty item whose
' Valid is False, and failures are also shown in a message box. The overloads without a branch
' pass -1, the key used for the all-branches row.
Namespace NETCore.BI
Public Class CompanyPlans



  ''' <summary>
  ''' Holds current, previous-year and previous-month values, all starting at 0; the constructor
  ''' only records the validity flag, which nothing outside the class reads.
  ''' </summary>
  Public Class CompanyPlanInfo
    Public MonthValue_Current As Double = 0
    Public MonthValue_PrevYear As Double = 0
    Public MonthValue_PrevMonth As Double = 0
    Private iValid As Boolean
    Public Sub New(ByVal Valid As Boolean)
      iValid = Valid
    End Sub
  End Class


  ''' <summary>
  ''' Errors are rethrown to the caller rather than shown in a message box, unlike the plan
  ''' properties below; the reader and command are closed in Finally either way.
  ''' </summary>
  Public Shared ReadOnly Property CompanyPlan() As CompanyPlanInfo
    Get
      Dim cmdGet As New SqlClient.SqlCommand
      Dim drGet As SqlClient.SqlDataReader = Nothing
      Try
        Dim _CompanyPlanInfo = New CompanyPlanInfo(True)
        cmdGet.CommandText = " SELECT Sum (isnull(Cena,0.00)) as Cena, " & _
                                          "Rok, " & _
                                          "Mesic " & _
                                       "FROM " & _
                                           "(SELECT ID,Year(Datum) as Rok, Month(Datum) as Mesic " & _
                                             "FROM DOKLADY_Prijemky with (nolock) " & _
                                             "WHERE  ID_Typ=2 AND Je_Interni !=1 AND " & _
                                                "(month(Datum) = month(DATEADD(month,-13,GetDate())) " & _
                                                 "OR month(Datum) = month(DATEADD(month,-13,GetDate()))) " & _
                                                ") Vydejky                        " & _
                                       "Left Join " & _
                                       " (SELECT ID_Prijemka as ID_Vydejka, Sum (Cena_Celkem_PoSleve) as Cena " & _
                                                     "FROM DOKLADY_Polozky with (nolock) " & _
                                                       "GROUP BY ID_Prijemka) Polozky " & _
                                                           "ON Vydejky.ID=Polozky.ID_Vydejka" & _
                                       " GROUP BY  Rok,Mesic "
        cmdGet.Connection = Database.Connection
        drGet = cmdGet.ExecuteReader
        Do Until Not drGet.Read
        Loop
        Return _CompanyPlanInfo

      Catch ex As Exception
        Throw ex
      Finally
        Database.Close(drGet, cmdGet)
      End Try
    End Get
  End Property

  ''' <summary>
  ''' A BranchID above 0 selects that branch's row, while 0 or any negative value is turned into -1,
  ''' the all-branches row. Example: MonthPlan(2024, 3, 0) queries Year=2024 AND Month=3 AND
  ''' ID_Stredisko=-1.
  ''' </summary>
  Public Shared ReadOnly Property MonthPlan(ByVal Year As Integer, ByVal Month As Integer, ByVal BranchID As Integer) As CompanyPlanItem
    Get
      '--Pro pozadovany rok a mesic zjisti plan 
      Dim cmdGet As New SqlClient.SqlCommand
      Dim drGet As sqlclient.sqldatareader = Nothing
      cmdGet.Connection = Database.Connection
      ' _Result is the invalid, all-zero item returned when no row matches.
      Dim _Result As New CompanyPlanItem
      Try
        cmdGet.CommandText = "SELECT PlanValue, PlanProfit,PlanServices" & _
                             " FROM BI_MonthPlan" & _
                             " WHERE" & _
                             " Year=" & Year & _
                             " AND Month=" & Month & " " & _
                             IIf(BranchID > 0, " AND ID_Stredisko=" & BranchID, " AND ID_Stredisko=" & -1)
        drGet = cmdGet.ExecuteReader
        ' Only the first row is used; if several rows match the same year, month and branch, the
        ' rest are ignored.
        If drGet.Read Then
          ' Appending an empty string turns each field into a string before Database.cSysnum
          ' converts it to a number for the item.
          Return New CompanyPlanItem(Database.cSysnum(drGet.Item("PlanValue") & ""), _
                                     Database.cSysnum(drGet.Item("PlanProfit") & ""), _
                                     Database.cSysnum(drGet.Item("PlanServices") & ""))
        Else
          Return _Result
        End If
      Catch ex As Exception
        ' Failures are reported in a message box and an invalid item is returned, so callers
        ' should check Valid rather than expect an exception.
        MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
        Return New CompanyPlanItem
      Finally
        Database.Close(drGet, cmdGet)
      End Try
    End Get
  End Property

  Public Shared ReadOnly Property MonthPlan(ByVal Year As Integer, ByVal Month As Integer) As CompanyPlanItem
    Get
      '--Zjisteni planu pro pozadovany mesic ve vsech strediscich
      Return MonthPlan(Year, Month, -1)
    End Get
  End Property

  ''' <summary>
  ''' Same pattern as MonthPlan but against BI_YearPlan with no month filter; a BranchID of 0 or
  ''' below again maps to -1.
  ''' </summary>
  Public Shared ReadOnly Property YearPlan(ByVal Year As Integer, ByVal BranchID As Integer) As CompanyPlanItem
    Get
      '--Pro pozadovany rok zjisti plan 
      Dim cmdGet As New SqlClient.SqlCommand
      Dim drGet As sqlclient.sqldatareader = Nothing
      cmdGet.Connection = Database.Connection
      Dim _Result As New CompanyPlanItem
      Try
        cmdGet.CommandText = "SELECT PlanValue, PlanProfit,PlanServices" & _
                             " FROM BI_YearPlan" & _
                             " WHERE" & _
                             " Year=" & Year & " " & _
                             IIf(BranchID > 0, " AND ID_Stredisko=" & BranchID, " AND ID_Stredisko=" & -1)
        drGet = cmdGet.ExecuteReader
        If drGet.Read Then
          Return New CompanyPlanItem(Database.cSysnum(drGet.Item("PlanValue") & ""), _
                                     Database.cSysnum(drGet.Item("PlanProfit") & ""), _
                                     Database.cSysnum(drGet.Item("PlanServices") & ""))
        Else
          Return _Result
        End If
      Catch ex As Exception
        MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
        Return New CompanyPlanItem
      Finally
        Database.Close(drGet, cmdGet)
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Year plan for the all-branches row, e.g. YearPlan(2024) queries BI_YearPlan with Year=2024 AND
  ''' ID_Stredisko=-1.
  ''' </summary>
  Public Shared ReadOnly Property YearPlan(ByVal Year As Integer) As CompanyPlanItem
    Get
      Return YearPlan(Year, -1)
    End Get
  End Property

  ''' <summary>
  ''' Looks up a salesman's year plan in BI_YearPlanSalesman; unlike the branch variants, SalesmanID
  ''' is used as given, with no mapping of 0 or negative values.
  ''' </summary>
  Public Shared ReadOnly Property YearPlanSalesman(ByVal Year As Integer, ByVal SalesmanID As Integer) As CompanyPlanItem
    Get
      '--Pro pozadovany rok zjisti plan 
      Dim cmdGet As New SqlClient.SqlCommand
      Dim drGet As sqlclient.sqldatareader = Nothing
      cmdGet.Connection = Database.Connection
      Dim _Result As New CompanyPlanItem
      Try
        cmdGet.CommandText = "SELECT PlanValue, PlanProfit,PlanServices" & _
                             " FROM BI_YearPlanSalesman" & _
                             " WHERE" & _
                             " Year=" & Year & _
                             " AND ID_Salesman=" & SalesmanID
        drGet = cmdGet.ExecuteReader
        If drGet.Read Then
          Return New CompanyPlanItem(Database.cSysnum(drGet.Item("PlanValue") & ""), _
                                     Database.cSysnum(drGet.Item("PlanProfit") & ""), _
                                     Database.cSysnum(drGet.Item("PlanServices") & ""))
        Else
          Return _Result
        End If
      Catch ex As Exception
        MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
        Return New CompanyPlanItem
      Finally
        Database.Close(drGet, cmdGet)
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Month plan per salesman from BI_MonthPlanSalesman, filtered by year, month and ID_Salesman,
  ''' with the same not-found and error results as the other lookups.
  ''' </summary>
  Public Shared ReadOnly Property MonthPlanSalesman(ByVal Year As Integer, ByVal Month As Integer, ByVal SalesmanID As Integer) As CompanyPlanItem
    Get
      '--Pro pozadovany rok a mesic zjisti plan 
      Dim cmdGet As New SqlClient.SqlCommand
      Dim drGet As sqlclient.sqldatareader = Nothing
      cmdGet.Connection = Database.Connection
      Dim _Result As New CompanyPlanItem
      Try
        cmdGet.CommandText = "SELECT PlanValue, PlanProfit,PlanServices" & _
                             " FROM BI_MonthPlanSalesman" & _
                             " WHERE" & _
                             " Year=" & Year & _
                             " AND Month=" & Month & _
                             " AND ID_Salesman=" & SalesmanID
        drGet = cmdGet.ExecuteReader
        If drGet.Read Then
          Return New CompanyPlanItem(Database.cSysnum(drGet.Item("PlanValue") & ""), _
                                     Database.cSysnum(drGet.Item("PlanProfit") & ""), _
                                     Database.cSysnum(drGet.Item("PlanServices") & ""))
        Else
          Return _Result
        End If
      Catch ex As Exception
        MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
        Return New CompanyPlanItem
      Finally
        Database.Close(drGet, cmdGet)
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Plan figures returned by every lookup above. Valid is read-only, so only the constructor
  ''' chosen decides it: the empty constructor gives False and the three-value one gives True.
  ''' </summary>
  Public Class CompanyPlanItem
    Private _Turnover As Double = 0
    Private _Profit As Double = 0
    Private _TurnOverServices As Double= 0
    Private iValid As Boolean

    Public Property Turnover() As Double
      Get
        Return _Turnover
      End Get
      Set(ByVal value As Double)
        _Turnover = value
      End Set
    End Property

    Public Property Profit() As Double
      Get
        Return _Profit
      End Get
      Set(ByVal value As Double)
        _Profit = value
      End Set
    End Property

    Public Property TurnOverServices() As Double
      Get
        Return _TurnOverServices
      End Get
      Set(ByVal value As Double)
        _TurnOverServices = value
      End Set
    End Property

    Public ReadOnly Property Valid() As Boolean
      Get
        Return iValid
      End Get
    End Property

    ''' <summary>
    ''' All figures stay 0, including TurnOverServices through its field initializer; this is the
    ''' result for not-found rows and errors.
    ''' </summary>
    Public Sub New()
      iValid = False
      Me.Turnover = 0
      Me.Profit = 0
      iValid = False
    End Sub

    ''' <summary>
    ''' Arguments are turnover, profit and services turnover, in the order the lookups read
    ''' PlanValue, PlanProfit and PlanServices.
    ''' </summary>
    Public Sub New(ByVal t As Double, ByVal p As Double, ByVal ts As Double)
      Me.Turnover = t
      Me.Profit = p
      Me.TurnOverServices = ts
      iValid = True
    End Sub

  End Class

End Class
End Namespace
