' Two button handlers end the scan phase of the acquisition form and then move on to the map
' chart. The first resets the counters and gauges and writes a new reducer setup whose
' gas-pressure range starts at the measured average pressure. It then restarts Timer1 with steps
' set to 12. The second puts IntX in Idle, reads the map and opens the chart form with the base
' map before closing this form.
Imports System.Object
Imports System
Imports Microsoft.Win32
Partial Public Class I6PCS_Acquisizione
    Inherits System.Windows.Forms.Form

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Button3.Visible = False
        ' Timer1 stays off while the reducer setup is written and the gauges are hidden, and it is
        ' turned back on only as the last step.
        Timer1.Enabled = False
        ContatoreScansioni = 0
        steps = 12
        IntegratoreGas2 = 0
        ls8.ForeColor = Color.Green
        fp5.BackgroundImage = My.Resources.OK1
        m1.Needle.Value = 0.0 'mappa
        m2.Needle.Value = 0.0 'maf
        IntX.riduttore.Map_minimo.valore = MapRegim  'Compensazione Map con Valore SL
        IntX.riduttore.Map_massimo.valore = 100
        IntX.pressione.DivisorePgas.valore = 1
        IntX.riduttore.PGas_minimo.valore = PressioneMediaRiduttoreST
        Dim MAPPASS As Integer = 100
        ' One producer name lowers the pass value from 100 to 70, which narrows the pressure range
        ' computed below.
        If Variabili_applicazione.VarApp.nome_produttore = "Quatero" Then MAPPASS = 70
        ' The upper pressure limit is the average pressure shifted by the gap between the pass
        ' value and MapRegim. For example, average 300, MapRegim 40 and pass 100 give 360.
        Dim LIMITEPRESS2 As Integer = PressioneMediaRiduttoreST + (MAPPASS - MapRegim)
        If LIMITEPRESS2 < 0 Then LIMITEPRESS2 = PressioneMediaRiduttoreST + 1
        ' ECU type 0 takes a 16-bit limit split into two bytes, so 360 gives H = 1 and L = 104.
        ' Other types take a single byte, capped at 255.
        If IntX.ECU.ECU_type.valore = 0 Then
            If LIMITEPRESS2 > 65535 Then LIMITEPRESS2 = 65535
            Dim H As Byte = Int(LIMITEPRESS2 / 256)
            Dim L As Byte = LIMITEPRESS2 - (Int(LIMITEPRESS2 / 256) * 256)
            IntX.riduttore.PGas_massimoH.valore = H
            IntX.riduttore.PGas_massimo.valore = L
        Else
            If LIMITEPRESS2 > 255 Then LIMITEPRESS2 = 255
            IntX.riduttore.PGas_massimo.valore = LIMITEPRESS2
        End If
        ' The 200 ms wait after the write gives the interface time before the form changes view.
        Call IntX.ScriviSetupRiduttore()
        IntX.attendinoev(200)
        m1.Visible = False
        m2.Visible = False
        rpmmet.Visible = False
        Label2.Visible = True
        Timer1.Enabled = True
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Label4.Visible = False
        IntX.modalita = "Idle"
        IntX.attendinoev(200)
        IntX.ReadMap()
        IntX.attendinoev(200)
        tipo_grafico = "mappa_base"
        RentaDex_Chart.Show()
        Me.TopMost = False
        Me.Close()
    End Sub

End Class
