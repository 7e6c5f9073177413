''' <summary>
''' Opens the first listed port and sends a fixed query twice; the result is the second attempt's,
''' or the first's if the second throws, and CL closes the port.
''' </summary>
Module SC_AT

    Public SCAT_DMOVERQ_get() As Byte = {&H41, &H54, &H2B, &H44, &H4D, &H4F, &H56, &H45, &H52, &H51, &H3F, &HD, &HA}
    Public Function ATDmoverq_get(CL As Boolean) As Boolean
        Dim i As Integer, TTQ As String = "2B 44 4D 4F 56 45 52 51 3A", re As Boolean
        If Not ComOpenD(Com可用清单(0), True) Then Return False
        For i = 1 To 2
            Try
                re = Send1(SCAT_DMOVERQ_get, 30, 80, 39, TTQ, "DMOVERQ ", True)
            Catch ex As Exception
            End Try
        Next
        If CL Then ComCloseD(False)
        Return re
    End Function
End Module
