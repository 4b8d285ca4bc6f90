''' <summary>
''' One recorded test reading.
''' </summary>
<Serializable()> Public Structure ThrustPressure  'Data for ThrustPressure Chart
    Public time As Single
    Public Thrust As Single
    Public Pressure As Single
End Structure
