' Charts, as columns, how many projects started and how many finished in each month. When the form
' loads, one SQL query is built and passed with the chart type to CtlChart1.InitChart, which loads
' and draws the data; the form keeps no state.
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Data

Public Class frmCharts
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmCharts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sql As String

        ' The Projects subquery lists each year and month with a start or a finish, UNION dropping
        ' duplicates, and both counts are left-joined onto it, so a month with starts but no
        ' finishes shows NULL, not 0.
        sql = _
            "SELECT " & _
                                    "     convert(nvarchar(4), Projects.Rok) + '.' +  convert(nvarchar(4), Projects.Mesic)  as Obdobi ,  " & _
                                    "                   Zahajene.Pocet as [Počet zahájených projektů] , " & _
                                    "                     Dokoncene.Pocet as [Počet dokončených projektů] " & _
                                    "  FROM  " & _
                                    "         " & _
                                    "         (SELECT Month(DateStart) as Mesic, Year(DateStart)  as Rok FROM PROJECT UNION SELECT Month(DateFinished) as Mesic, Year(DateFinished)  as Rok FROM PROJECT WHERE DateFinished IS NOT NULL ) Projects  " & _
                                    "                    LEFT JOIN " & _
                                    "                    " & _
                                    "                    (SELECT Count(ID) as Pocet , Mesic,Rok FROM (SELECT ID, Month(DateStart) as Mesic, Year(DateStart) as Rok FROM PROJECT ) PROJECT GROUP BY Mesic, Rok)  Zahajene " & _
                                    "                    ON Projects.Rok=Zahajene.Rok  AND Projects.Mesic=Zahajene.Mesic    " & _
                                    "                     LEFT JOIN  " & _
                                    "                    " & _
                                    "                    (SELECT Count(ID) as Pocet , Mesic,Rok FROM (SELECT ID, Month(DateFinished) as Mesic, Year(DateFinished) as Rok FROM PROJECT ) PROJECT GROUP BY Mesic, Rok)  Dokoncene  " & _
                                    "                    ON Projects.Rok=Dokoncene.Rok  AND Projects.Mesic=Dokoncene.Mesic  " & _
                                    "  ORDER BY Projects.Rok, Projects.Mesic "

        CtlChart1.InitChart(sql, ChartType.ColumnChart)
    End Sub
End Class
