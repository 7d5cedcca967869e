' Holds one assembly-wide session identifier, initialised to -1.
Namespace Uzivatele
    Module Session
        Friend SessionID As Integer = (-1)
    End Module
End Namespace
