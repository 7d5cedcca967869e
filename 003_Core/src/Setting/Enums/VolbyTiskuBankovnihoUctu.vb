' Used by its callers (Add_BankUcet writes GLOBAL_BankovniUcty.VolbaTisku, SettingForBankaPokladnaUhrady
' reads it back): what a document prints for the bank account.
Namespace Setting.Enums
    Public Enum VolbyTiskuBankovnihoUctu As Integer
        TisknoutUcet = 1
        TisknoutIBAN = 2
    End Enum
End Namespace
