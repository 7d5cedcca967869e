' Used by its callers (Partneri/Dodavatel/StavySkladu.vb): the shared tasks (GLOBAL_TaskList.ID, kept in
' GLOBAL_Tasks.ID_Ukol) that import the suppliers' stock feeds. db/parts/40-stock.sql adds their GLOBAL_TaskList rows.
Namespace NETCore.Partneri.Dodavatel
    Public Enum GlobalTaskType As Integer
        StavySkladuDodavatelGoreckiImport = 1601
        StateOfStockImportAutoPartner = 1602
        StavySkladuDodavatelDorvoniaImport = 1603
        StavySkladuDodavatelNSGImport = 1604
    End Enum
End Namespace
