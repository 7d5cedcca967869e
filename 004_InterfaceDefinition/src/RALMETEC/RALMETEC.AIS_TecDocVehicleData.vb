Namespace RALMETEC

''' <summary>
''' Pairs a vehicle type ID with an engine ID; both default to 0.
''' </summary>
Public Structure AIS_TecDocVehicleData
    Dim TecDocVehicleTypeID As Integer
    Dim TecDocEngineID As Integer
End Structure
End Namespace
