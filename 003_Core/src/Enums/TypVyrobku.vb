' Used by its caller (Vyroba/UI.vb GetList_TypyVyrobku): the kind of a manufactured card.
Namespace Enums
    Public Enum TypVyrobku As Integer
        Vyrobek = 1
        JednoduchaMontaz = 2
    End Enum
End Namespace
