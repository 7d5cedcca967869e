' Used by its caller (Printing.Print GetParagonObsah_FM520): the kinds of document lines that a
' fiscal receipt prints under the fixed name "AST (repas)", as their DOKLADY_Polozky.ID_Typ values
' (the AST deposit lines of Doklady.Enums.TypPolozky).
Public Enum enPolozkyTyp As Integer
    ztRepass = Doklady.Enums.TypPolozky.ASTZaloha_Prijem
    ztPredana = Doklady.Enums.TypPolozky.ASTZaloha_Vydej
End Enum
