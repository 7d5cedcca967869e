' Part of the ADODB stand-in (Microsoft ActiveX Data Objects): the ADO constants that code with
' "Imports ADODB" names without their enum (CoreOld's contact queries: adOpenDynamic, adLockOptimistic,
' adLockReadOnly), as ADO's type library offered them to VB.

Namespace ADODB

    <Microsoft.VisualBasic.HideModuleName()>
    Public Module AdoConstants
        Public Const adOpenDynamic As CursorTypeEnum = CursorTypeEnum.adOpenDynamic
        Public Const adLockOptimistic As LockTypeEnum = LockTypeEnum.adLockOptimistic
        Public Const adLockReadOnly As LockTypeEnum = LockTypeEnum.adLockReadOnly
    End Module

End Namespace
