' Reply codes matching the MSGButon choices, with Nic = -1 for no reply.
Namespace Enums
Public Enum MSGResponse
    Nic = -1
    Zavrit = 1
    Ano = 2
    Ne = 3
End Enum
End Namespace
