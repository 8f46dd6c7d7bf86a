''' <summary>
''' Returns whole seconds since local midnight; 01:02:03 gives 3723.
''' </summary>
Module Basic

    Dim ts As DateTime
    Dim lActual As Double

    Public Function Timer() As Double
        ts = DateTime.Now
        lActual = (ts.Hour * 3600) + (ts.Minute * 60) + ts.Second
        Return lActual
    End Function

End Module
