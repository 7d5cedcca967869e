Option Strict On
Namespace Enums
    Public Enum PageCodes
        _NA = -1

    End Enum



      Public Enum OrderSources
        ''' <summary>
        ''' At -1, _NA stays clear of real sources; an uninitialized OrderSources is 0, ByDevice.
        ''' </summary>
        _NA = -1
        ByDevice = 0
        ByCall = 1
      End Enum
  
End Namespace
