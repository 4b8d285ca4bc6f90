<Serializable()> Public Class ThrustPressure  'Data for ThrustPressure Chart
    ''' <summary>
    ''' One recorded test reading; the enclosing class holds no data itself.
    ''' </summary>
    Public Structure ThrustPressurePoint
        Public time As Single
        Public Thrust As Single
        Public Pressure As Single
    End Structure
End Class
