' Fills the shared 256-entry table IntX.array_mappa_base_gas with a flat value, a percentage ramp,
' or a line between two points stored as an offset around 127.
Partial Public Class I6PCS_Acquisizione
    Inherits System.Windows.Forms.Form

    Public WithEvents Button3 As System.Windows.Forms.Button

    Public Sub mkline(ByVal bst As Integer, ByVal bsp As Integer, ByVal gst As Integer, ByVal gsp As Integer)
        If (gst <> 0) And (gsp <> 0) And (bst <> 0) And (bsp <> 0) Then

            IntX.array_mappa_base_gas(0) = 128
            IntX.array_mappa_base_gas(1) = 128

            Try
                Dim m
                Dim t As Integer
                Dim bb As Integer
                Dim f

                ' Slope from (bst,gst) to (bsp,gsp). Entries bst+1 to bsp get 127 plus the line's
                ' distance from the index; for example, bst=10, bsp=20, gst=10 and gsp=30 give
                ' m=2, so entry 11 becomes 128.
                m = (gsp - gst) / (bsp - bst)
                bb = bsp - bst
                For t = 1 To bb
                    f = gst + (t * m)
                    IntX.array_mappa_base_gas(bst + t) = 127 + (f - (bst + t))
                Next
            Catch ex As Exception

            End Try

        Else
        End If
    End Sub

    Public Sub reset_mappabase()
        For cc As Integer = 0 To 255
            IntX.array_mappa_base_gas(cc) = 129
        Next
    End Sub

    Public Sub VariazionePercentualeMappaBase(ByVal variazione)
        For cc As Integer = 0 To 250
            ' cc=100 with variazione=50 gives 178. Results are capped at 255, and entries 251 to
            ' 255 keep their old values.
            If (128 + ((cc / 100) * variazione)) < 255 Then
                IntX.array_mappa_base_gas(cc) = 128 + ((cc / 100) * variazione)
            Else
                IntX.array_mappa_base_gas(cc) = 255
            End If
        Next
    End Sub
End Class
