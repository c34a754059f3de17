''' <summary>Flights for the device stand-in's file, one record a line:
''' time;altitude;pressure;acceleration;temperature;status_high;status_low, 0.025 s apart.</summary>
Friend Module Flights

    ''' <summary>
    ''' 135 records: on the pad (rows 0-4), a climb from row 4 to the apogee of 150 m at row 54
    ''' (1.35 s) with a boost peaking at 8 g on row 8, then a descent of 2 m a row to 0 m at row
    ''' 129; FIRE1 is set on rows 56-60.
    ''' </summary>
    Public Function Small() As String()
        Dim boost As Double() = {4, 6, 7, 8, 7.5, 7, 6.5, 6, 5.5, 5, 4.8, 4.6, 4.4, 4.2, 4, 3.8, 3.6, 3.4, 3.2, 3}
        Dim records As New List(Of String)
        For i As Integer = 0 To 134
            Dim altitude As Double = If(i <= 4, 0, If(i <= 54, 150 * (1 - ((54 - i) / 50) ^ 2), Math.Max(150 - 2 * (i - 54), 0)))
            Dim acceleration As Double = If(i < 5 OrElse i > 54, 1, If(i <= 24, boost(i - 5), 0))
            Dim pressure As Double = 101.325 * (1 - 0.0000225577 * altitude) ^ 5.25588
            records.Add(String.Format(Globalization.CultureInfo.InvariantCulture, "{0:0.000};{1:0.0};{2:0.000};{3:0.00};{4:0.0};{5};0",
                                      i * 0.025, altitude, pressure, acceleration, 20 - 0.0065 * altitude, If(i >= 56 AndAlso i <= 60, 1, 0)))
        Next
        Return records.ToArray()
    End Function


    ''' <summary>The flight as SAVE writes it: a comment line, then each record numbered, with its
    ''' status bytes as bits, most significant first.</summary>
    Public Function Saved(ByVal records As String()) As String()
        Dim bits = Function(b As String) String.Join(";", Convert.ToString(CInt(b), 2).PadLeft(8, "0"c).Select(Function(c) c.ToString()))
        Return {"'VELROTEC UV"}.Concat(records.Select(Function(r, n)
                                                          Dim f As String() = r.Split(";"c)
                                                          Return (n + 1) & ";" & String.Join(";", f.Take(5)) & ";" & bits(f(5)) & ";" & bits(f(6))
                                                      End Function)).ToArray()
    End Function

End Module
