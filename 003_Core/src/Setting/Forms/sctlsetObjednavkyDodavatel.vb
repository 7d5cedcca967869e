' Declares an empty Friend class, visible only within its own assembly.
Namespace Setting.Forms
Friend Class sctlsetObjednavkyDodavatel

End Class
End Namespace
