' Registers, for one controller address layout, each signal the IntX form works with. Each
' load_sign call pairs a signal object with two address bytes (a page byte, then an offset), a
' label, a unit, a scale string, a minimum, a maximum and a colour. Shorter calls pass only the
' address and a label, and some pass an extra number before the colour. load_addressesIMP6 sets
' memap first and then registers the signals in a fixed order. It ends with a Select on
' ECU.ECU_type.valore, which places identity fields, channel count, tank level and gas pressure at
' different addresses for type 0 and for any other type.
Imports VB = Microsoft.VisualBasic
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System
Imports System.Windows
Imports System.Windows.Forms
Imports RENTADEX.MessageHandler


Partial Public Class IntX
    Inherits System.Windows.Forms.Form





    ''' <summary>
    ''' Has no return value and no parameters; its whole effect is memap plus whatever each
    ''' load_sign call records against the signal objects. Where a signal is registered more than
    ''' once, the later call runs after the earlier one, so the last call for that signal is the one
    ''' made most recently.
    ''' </summary>
    Public Sub load_addressesIMP6()

        ' Assigned before any registration, so code that inspects memap during or after these
        ' calls already sees "M6".
        memap = "M6"


        ' Page &H30 is the most used page here; it holds, among others, the PWM and duty settings
        ' at offsets 0–5 and the channel bytes.
        load_sign(iniettore_gas.Offset_time, &H30, &H80, "Offset time", "ms", "1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Gain, &H30, &H81, "Gain percent", "%", "1", 0, 255, Color.Transparent)
        ' Both lambda signals sit on page &H0, two offsets apart (&HCD and &HCF), with a range of
        ' 0–1000 and the "0,001" scale.
        load_sign(lambda.primaria, &H0, &HCD, "Lambda1", "V", "0,001", 0, 1000, Color.Orange)
        load_sign(lambda.secondaria, &H0, &HCF, "Lambda2", "V", "0,001", 0, 1000, Color.OrangeRed)
        ' stato and statoee use the same offset &H6, one on page &H3 and the other on page &H30.
        ' The same pairing recurs for F1–F4 against F1R–F4R and for InjStrat against InjStratRAM.
        load_sign(commutatore.stato, &H3, &H6, "Stato Commut.", "", "B", 0, 255, Color.Transparent)
        load_sign(commutatore.statoee, &H30, &H6, "Stato Commut.", "", "B", 0, 255, Color.Transparent)
        load_sign(pressione.gas, &H0, &HC4, "Pressione Gas", "Bar", "0,01", 0, 250, Color.Yellow)
        load_sign(pressione.map, &H0, &HD1, "Map", "Bar", "0,01", 0, 250, Color.Lime)
        load_sign(temperatura.gas, &H0, &HC3, "Temp. Gas", "°C", "1", 0, 100, Color.Blue)
        load_sign(temperatura.riduttore, &H0, &HC2, "Temp. Riduttore", "°C", "1", 0, 100, Color.Red)
        load_sign(temperatura.scheda, &H0, &HC5, "Temp. ECU", "°C", "1", 0, 100, Color.Pink)


        ' These six registrations cover page &H0 offsets &HF7 and &HFA–&HFE, each with a 0–255
        ' range. riduttore.PressTeorica at &HF7 shares its address with
        ' iniettore_gas.PressioneTeoricaRiduttore below.
        load_sign(temperatura.NTCGasADRES, &H0, &HFC, "Temp. ECU", "°C", "1", 0, 255, Color.Pink)
        load_sign(temperatura.NTCPCBADRES, &H0, &HFE, "Temp. ECU", "°C", "1", 0, 255, Color.Pink)
        load_sign(temperatura.NTCRidADRES, &H0, &HFD, "Temp. ECU", "°C", "1", 0, 255, Color.Pink)
        load_sign(pressione.MapADRES, &H0, &HFA, "Temp. ECU", "°C", "1", 0, 255, Color.Pink)
        load_sign(pressione.PGasADRES, &H0, &HFB, "Temp. ECU", "°C", "1", 0, 255, Color.Pink)
        load_sign(riduttore.PressTeorica, &H0, &HF7, "Press Teorica", "°C", "1", 0, 255, Color.Pink)


        ' Each sensor signal starts at offset 0 of its own page (&H51 to &H54, and &H58 for
        ' sensoregasH later), not at an offset within a shared page.
        load_sign(temperatura.sensore, &H51, &H0, "Sensore Temp. Riduttore", "°C", "1", 0, 100, Color.Red)
        load_sign(pressione.sensoremap, &H53, &H0, "Sensore Map", "°C", "1", 0, 255, Color.Red)
        load_sign(pressione.sensoregas, &H54, &H0, "Sensore Gas", "°C", "1", 0, 255, Color.Red)
        load_sign(temperatura.sensorepcb, &H52, &H0, "INT RPM", "°C", "1", 0, 255, Color.Red)
        ' The four tables on page &H56 start 24 bytes (&H18) apart: &H00, &H18, &H30 and &H48.
        load_sign(iniettore_gas.TabellaCompensatorePressioneGas, &H56, &H0, "CPG", "%", "1", 0, 255, Color.Red)
        load_sign(iniettore_gas.TabellaIntegratoreTGAS, &H56, &H18, "CTG", "%", "1", 0, 255, Color.Red)
        load_sign(iniettore_gas.TabellaIntegratoreMAP, &H56, &H30, "CPMAP", "%", "1", 0, 255, Color.Red)
        load_sign(iniettore_gas.TabellaIntegratoreRPM, &H56, &H48, "CRPM", "%", "1", 0, 255, Color.Red)
        ' Offset &HFF is the last offset a single byte can address on page &H0.
        load_sign(iniettore_gas.RigaCompensatorePressioneGas, &H0, &HFF, "RowCPG", "n", "1", 0, 255, Color.Red)
        load_sign(iniettore_gas.TempoDiRispostaRiduttore, &H0, &H82, "Risposta Riduttore", "n", "1", 0, 255, Color.Red)


        ' chiusura allows up to 2500 while apertura stops at 250, even though both use the same
        ' "0,1" scale and unit.
        load_sign(iniettore_benzina.apertura, &H0, &H92, "Apertura Benzina", "ms", "0,1", 0, 250, Color.Red)
        load_sign(iniettore_benzina.chiusura, &H0, &H98, "Chiusura Benzina", "ms", "0,1", 0, 2500, Color.Transparent)
        ' The eight petrol channels occupy consecutive offsets &H27–&H2E. The eight gas channels
        ' further down follow directly at &H2F–&H36.
        load_sign(iniettore_benzina.Canale1, &H30, &H27, "Canale 1 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale2, &H30, &H28, "Canale 2 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale3, &H30, &H29, "Canale 3 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale4, &H30, &H2A, "Canale 4 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale5, &H30, &H2B, "Canale 5 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale6, &H30, &H2C, "Canale 6 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale7, &H30, &H2D, "Canale 7 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale8, &H30, &H2E, "Canale 8 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        ' The RPM-related settings are spread over page &H30 offsets &H47–&H50, with XPtres,
        ' Tinj_Minimo and Tinj_Reg interleaved among them.
        load_sign(iniettore_benzina.RPMSource, &H30, &H47, "Canale RPM", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(ECU.bootloaderflag, &H33, &HFF, "Bootloader", "", "0,1", 0, 255, Color.Transparent)
        ' The three RPMdiv signals sit at consecutive offsets &H4E, &H4F and &H50. Each allows up
        ' to 16777215, which is 2^24 − 1, the largest value three bytes can hold.
        load_sign(iniettore_benzina.RPMdiv0, &H30, &H4E, "Dividendo RPM0", "", "0,1", 0, 16777215, Color.Transparent)
        load_sign(iniettore_benzina.RPMdiv1, &H30, &H4F, "Dividendo RPM1", "", "0,1", 0, 16777215, Color.Transparent)
        load_sign(iniettore_benzina.RPMdiv2, &H30, &H50, "Dividendo RPM2", "", "0,1", 0, 16777215, Color.Transparent)
        load_sign(iniettore_benzina.XPtres, &H30, &H4A, "Soglia XtraPulse", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Tinj_Minimo, &H30, &H4C, "Tempo Iniezione Minimo", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Tinj_Reg, &H30, &H4D, "Tempo Iniezione Regimato", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(pressione.DivisorePgas, &H30, &H37, "Divisore Pgas", "ms", "0,1", 0, 255, Color.Transparent)


        load_sign(iniettore_benzina.iniezione_campionata, &H0, &HE6, "Iniezione Campionata", "msec", "0,1", 0, 2500, Color.Red)
        load_sign(pressione.map_campionato, &H0, &HF3, "Map Campionato", "Bar", "0,1", 0, 250, Color.Red)
        load_sign(iniettore_benzina.stato_iniettori, &H0, &HE8, "Stato Iniett. Benzina", "P", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.stato_iniettori_2, &H0, &HE9, "Stato Iniett. Benzina 2 pos", "P", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.presenza, &H0, &HE7, "Presenza Iniett. Benzina", "P", "0,1", 0, 255, Color.Transparent)

        ' The gas and petrol actuator states are adjacent bytes on page &H0 (&H74 and &H75).
        load_sign(iniettore_gas.stato_attuatori, &H0, &H74, "Stato Attuatori Gas", "P", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.stato_attuatori, &H0, &H75, "Stato Attuatori Benzina", "P", "0,1", 0, 255, Color.Transparent)

        ' Both signals start at offset 0 of pages &H5 and &H4. Page &H4 also holds the integrator
        ' and cursor signals at &H40–&H4C further down.
        load_sign(iniettore_benzina.mappa_base_v, &H5, &H0, "Mappa apertura gas", "ms", "0,1", 0, 250, Color.Transparent)
        load_sign(ECU.PGMWBuffer, &H4, &H0, "Buffer", "n", "0,1", 0, 250, Color.Transparent)

        ' The two delays use a maximum of 127, half of the 0–255 range most one-byte signals here
        ' are given.
        load_sign(iniettore_gas.rit_apertura, &H0, &HB6, "Ritardo Apertura Gas", "ms", "0,1", 0, 127, Color.Transparent)
        load_sign(iniettore_gas.rit_chiusura, &H0, &HB7, "Ritardo Chiusura Gas", "ms", "0,1", 0, 127, Color.Brown)

        load_sign(iniettore_gas.TempoRisposta, &H6, &HA, "Tempo di risposta", "ms", "0,1", 0, 255, Color.Brown)
        load_sign(iniettore_gas.Offset, &H30, &H38, "Tempo di offset", "ms", "0,1", 0, 255, Color.Brown)
        load_sign(iniettore_gas.RispApertura, &H30, &H5E, "Tempo di offset", "ms", "0,1", 0, 255, Color.Brown)
        ' AperturaTest uses offset &H38 on page &H3, the same offset that Offset uses on page
        ' &H30.
        load_sign(iniettore_gas.AperturaTest, &H3, &H38, "Tempo di offset", "ms", "0,1", 0, 255, Color.Brown)


        load_sign(iniettore_gas.Canale1, &H30, &H2F, "Canale 1 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale2, &H30, &H30, "Canale 2 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale3, &H30, &H31, "Canale 3 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale4, &H30, &H32, "Canale 4 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale5, &H30, &H33, "Canale 5 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale6, &H30, &H34, "Canale 6 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale7, &H30, &H35, "Canale 7 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale8, &H30, &H36, "Canale 8 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.ChannelTest, &H0, &HF9, "Canale gas Testato", "ch", "0,1", 0, 255, Color.Transparent)

        ' Page &H0 offset &H0 is the lowest address registered in this method.
        load_sign(iniettore_gas.apertura, &H0, &H0, "Apertura Gas", "ms", "0,1", 0, 250, Color.GreenYellow)
        load_sign(iniettore_gas.resistenza, &H0, &HEA, "Resistenza Iniettore Gas", "ohm", "0,1", 0, 250, Color.Transparent)
        ' tempo_speed_up is registered here with page &H3 and again further down with page &H30
        ' and the same offset &H2; the page-&H30 call runs second.
        load_sign(iniettore_gas.tempo_speed_up, &H3, &H2, "Speed up Iniettore Gas", "ms", "0,1", 0, 250, Color.Transparent)
        load_sign(iniettore_gas.presenza, &H0, &H7E, "Stato Iniettori Gas", "", "B", 0, 255, Color.Transparent)

        load_sign(iniettore_benzina.rpm, &H0, &H80, "RPM", "G/min", "1", 0, 10000, Color.White)
        ' The duty cycle is the only signal in this group whose minimum is 1 rather than 0.
        load_sign(iniettore_gas.pwm_freq, &H30, &H0, "PWM Freq", "KHz", "1", 0, 100, Color.Transparent)
        load_sign(iniettore_gas.duty_cycle, &H30, &H1, "Duty Cycle", "%", "1", 1, 100, Color.Transparent)
        load_sign(iniettore_gas.tempo_speed_up, &H30, &H2, "Speed-up", "msec", "1", 0, 250, Color.Transparent)
        load_sign(iniettore_gas.Res_min, &H30, &H5, "Res min iniett", "ohm", "1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Res_max, &H30, &H4, "Res max iniett", "ohm", "1", 0, 255, Color.Transparent)


        ' The MAP limits sit at &H1C–&H1D and the gas pressure limits just before them at
        ' &H1A–&H1B. PGas_massimoH is placed apart, at &H58.
        load_sign(riduttore.Map_minimo, &H30, &H1C, "Map minimo", "Bar", "1", 0, 255, Color.Transparent)
        load_sign(riduttore.Map_massimo, &H30, &H1D, "Map massimo", "Bar", "1", 0, 255, Color.Transparent)


        load_sign(riduttore.PGas_minimo, &H30, &H1A, "PGas massima", "Bar", "1", 0, 255, Color.Transparent)
        load_sign(riduttore.PGas_massimo, &H30, &H1B, "PGas massima", "Bar", "1", 0, 255, Color.Transparent)


        ' The four phase durations are not at consecutive offsets: &H8, &H18, &H24 and &H25.
        load_sign(commutatore.F1, &H30, &H8, "Durata fase 1", " sec", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.F2, &H30, &H18, "Durata fase 2", " sec", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.F3, &H30, &H24, "Durata fase 3", " sec", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.F4, &H30, &H25, "Durata fase 4", " sec", "0.1", 0, 255, Color.Transparent)

        load_sign(commutatore.F1R, &H3, &H8, "Durata fase 1", " sec", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.F2R, &H3, &H18, "Durata fase 2", " sec", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.F3R, &H3, &H24, "Durata fase 3", " sec", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.F4R, &H3, &H25, "Durata fase 4", " sec", "0.1", 0, 255, Color.Transparent)

        ' pressgasmax at &H23 sits just before F3 and F4 at &H24–&H25.
        load_sign(commutatore.pressgasmax, &H30, &H23, "pressione scarico", " V", "0.1", 0, 255, Color.Transparent)

        ' Both InjStrat registrations pass an empty label.
        load_sign(iniettore_gas.InjStrat, &H30, &H39, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.InjStratRAM, &H3, &H39, "", " V", "0.1", 0, 255, Color.Transparent)


        ' The warning settings fill page &H30 offsets &H3A–&H45, all with empty labels.
        ' EventiAvvisi at &H3E falls inside that run, between AvvisoAcustico2_Lung0 at &H3D and
        ' AvvisoPassaggioGas at &H3F.
        load_sign(commutatore.AvvisoAcustico1_Lung1, &H30, &H3A, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoAcustico1_Lung0, &H30, &H3B, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoAcustico2_Lung1, &H30, &H3C, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoAcustico2_Lung0, &H30, &H3D, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoPassaggioGas, &H30, &H3F, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoPassaggioBenzina, &H30, &H40, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoCommutazioneAvv, &H30, &H41, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoSpegnimentoMotore, &H30, &H42, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoAutocommutazione, &H30, &H43, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoErroriRilevati, &H30, &H44, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoRiserva, &H30, &H45, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.EventiAvvisi, &H30, &H3E, "", " V", "0.1", 0, 255, Color.Transparent)


        ' The five MapEditPoint signals start 16 bytes apart: &HA0, &HB0, &HC0, &HD0 and &HE0.
        load_sign(iniettore_gas.MapEditPoint, &H30, &HA0, "MapEditPoint", "ms", "0.1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.MapEditPointRPM, &H30, &HB0, "MapEditPointRPM", "ms", "0.1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.MapEditPointRPM1, &H30, &HC0, "MapEditPointRPM", "ms", "0.1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.MapEditPointDRIFT, &H30, &HD0, "MapEditPointDRIFT", "ms", "0.1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.MapEditPointMAP, &H30, &HE0, "MapEditPointMAP", "ms", "0.1", 0, 255, Color.Transparent)
        ' The four levels l1–l4 take offsets &HC–&HF, and their l1h–l4h counterparts take
        ' &H53–&H56.
        load_sign(commutatore.l1, &H30, &HC, "Livello1", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.l2, &H30, &HD, "Livello2", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.l3, &H30, &HE, "Livello3", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.l4, &H30, &HF, "Livello4", " V", "0.1", 0, 255, Color.Transparent)

        load_sign(commutatore.l1h, &H30, &H53, "Livello1h", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.l2h, &H30, &H54, "Livello2h", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.l3h, &H30, &H55, "Livello3h", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.l4h, &H30, &H56, "Livello4h", " V", "0.1", 0, 255, Color.Transparent)

        ' levelspeed allows only 0–50, narrower than the full byte range.
        load_sign(commutatore.levelspeed, &H30, &H49, "Velocità livello", "", "0.1", 0, 50, Color.Transparent)

        load_sign(iniettore_gas.PSIRPM, &H30, &H52, "Prescaler Int RPM", "E", "1", 0, 255, Color.Silver)

        load_sign(commutatore.tcomm, &H30, &H9, "Temp.Commutaz.", "°C", "1", 0, 100, Color.Transparent)
        load_sign(commutatore.tacomm, &H30, &HA, "Temp.Autocomm.", "°C", "1", 0, 100, Color.Transparent)
        ' pcommup and pcommdo are both registered at page &H30 offset &HB, and differ only in
        ' label.
        load_sign(commutatore.pcommup, &H30, &HB, "Press.Comm.up", " Bar", "1", 0, 100, Color.Transparent)
        load_sign(commutatore.pcommdo, &H30, &HB, "Press.Comm.do", " Bar", "1", 0, 100, Color.Transparent)
        load_sign(commutatore.lowpcomm, &H30, &H10, "Press.Min Gas", " Bar", "1", 0, 255, Color.Transparent)

        ' The range 0–4 covers the fuel level values accepted for this signal.
        load_sign(commutatore.livello, &H0, &H79, "Livello Carburante", "", "1", 0, 4, Color.Azure)
        ' These two calls pass the scale as the number 1 rather than as a string like the calls
        ' around them.
        load_sign(commutatore.OpzioniUtente, &H30, &H7, "Opzioni Utente", "", 1, 0, 255, Color.Transparent)
        load_sign(commutatore.OpzioniUtente2, &H30, &H46, "Opzioni Utente 2", "", 1, 0, 255, Color.Transparent)

        ' Both voltages use the "0,001" scale with a maximum of 25000, and both carry the label
        ' "V.Batteria".
        load_sign(ECU.tens_batteria, &H0, &HC0, "V.Batteria", "V", "0,001", 0, 25000, Color.Silver)
        load_sign(ECU.tens_periferiche, &H0, &HC6, "V.Batteria", "V", "0,001", 0, 25000, Color.Silver)

        ' canali_impostati sits at page &H30 offset &H3, inside the run of injector settings at
        ' offsets 0–5.
        load_sign(ECU.canali_impostati, &H30, &H3, "Canali impostati", "Ch", "1", 0, 8, Color.Transparent)
        ' The maximum 16777216 is 2^24, one more than the 2^24 − 1 used for the three-byte RPM
        ' dividers.
        load_sign(ECU.numero_pow_up, &H3, &H11, "Numero accensioni", "Times", "1", 0, 16777216, Color.Silver)

        ' Uses the short overload: address and label only, with no unit, scale, range or colour.
        load_sign(ECU.versioneEE, &H33, &HE0, "Versione")
        load_sign(ECU.Page_ID, &H70, &H30, "Pagina ID", "", "0,1", 0, 250, Color.Transparent)
        ' The two current error bytes are adjacent (&HF0, &HF1) on page &H0, while the frozen
        ' errors sit on page &H30 at &H15.
        load_sign(ECU.ErroriCorrenti1, &H0, &HF0, "Errori 1", "E", "1", 0, 255, Color.Silver)
        load_sign(ECU.ErroriCorrenti2, &H0, &HF1, "Errori 2", "E", "1", 0, 255, Color.Silver)
        load_sign(ECU.ErroriCongelati1, &H30, &H15, "Errori Congelati1", "E", "1", 0, 255, Color.Silver)

        load_sign(commutatore.buzztone, &H0, &HDB, "Beep Tone", "", "0,1", 0, 100, Color.Transparent)
        load_sign(commutatore.buzztonelenght, &H0, &HDC, "Beep Lenght", "", "0,1", 0, 100, Color.Transparent)
        ' This address, &H0/&HF7, is the same one given to riduttore.PressTeorica earlier, so two
        ' signal objects are registered for one location.
        load_sign(iniettore_gas.PressioneTeoricaRiduttore, &H0, &HF7, "Pressione Teorica Riduttore", "Bar", "1", 0, 255, Color.DarkOrange)
        load_sign(iniettore_gas.ScompensoPressioneRiduttore, &H0, &HF5, "Scompenso Pressione Riduttore", "Bar", "0,01", 0, 255, Color.Violet)
        ' The integrators occupy page &H4 offsets &H45–&H4C, and the cursors just below them at
        ' &H40–&H43.
        load_sign(iniettore_gas.IntegratorePressioneGas, &H4, &H45, "Integratore Pressione Riduttore", "Bar", "1", 0, 255, Color.Yellow)
        load_sign(iniettore_gas.IntegratoreTemperaturaGas, &H4, &H47, "Integratore Temperatura Gas", "", "1", 0, 255, Color.Salmon)
        load_sign(iniettore_gas.IntegratoreMAP, &H4, &H46, "Integratore MAP", "", "1", 0, 255, Color.Green)
        load_sign(iniettore_gas.IntegratoreGAS, &H4, &H4A, "Integratore GAS", "", "1", 0, 255, Color.YellowGreen)
        load_sign(iniettore_gas.IntegratoreMappa, &H4, &H4C, "Integratore Mappa", "", "1", 0, 255, Color.BlueViolet)
        load_sign(iniettore_gas.IntegratoreRPM, &H4, &H48, "Integratore RPM", "", "1", 0, 255, Color.BlueViolet)
        load_sign(iniettore_gas.CursoreIntegratorePressioneGas, &H4, &H40, "Cursore Integratore PGAS", "", "1", 0, 255, Color.BlueViolet)
        load_sign(iniettore_gas.CursoreIntegratoreMAP, &H4, &H41, "Cursore Integratore MAP", "", "1", 0, 255, Color.BlueViolet)
        load_sign(iniettore_gas.CursoreIntegratoreTemperaturaGas, &H4, &H42, "Cursore Integratore TGAS", "", "1", 0, 255, Color.BlueViolet)
        load_sign(iniettore_gas.CursoreIntegratoreRPM, &H4, &H43, "Cursore Integratore RPM", "", "1", 0, 255, Color.BlueViolet)


        ' Seconds, minutes and hours are consecutive bytes &H1E, &H1F and &H20 on page &H3. Only
        ' the hours signal is allowed up to 16777215.
        load_sign(ECU.TimerVitaSec, &H3, &H1E, "TimerVita", "sec", "1", 0, 255, Color.Silver)
        load_sign(ECU.TimerVitaMin, &H3, &H1F, "TimerVita", "min", "1", 0, 255, Color.Silver)
        load_sign(ECU.TimerVitaHou, &H3, &H20, "TimerVita", "min", "1", 0, 16777215, Color.Silver)
        ' ECU_type is registered on page &H33, the same page as versioneEE and bootloaderflag.
        load_sign(ECU.ECU_type, &H33, &HD0, "Tipo ECU", "", "1", 0, 255, Color.Silver)

        ' This is the last registration shared by both ECU types; everything below depends on the
        ' Select.
        load_sign(riduttore.PGas_massimoH, &H30, &H58, "PGas massimah", "Bar", "1", 0, 255, Color.Transparent)

        ' The branch reads whatever ECU.ECU_type.valore holds when this method runs. A value of 0
        ' selects the first layout, and any other value, including unexpected ones, falls to Case
        ' Else.
        Select Case ECU.ECU_type.valore
            ' For type 0 the identity fields live on page &H33. Their starting offsets are
            ' datacollaudo &H0, datainstallazione &H8, versione &H10, identita &H20, collaudatore
            ' &H30, installatore &H40, automobile &H60, targa &H80, sistemautilizz &H90 and note
            ' &HB0.
            Case 0
                load_sign(ECU.tens_livello, &H0, &HCA, "Tank Level", "V", "0,1", 0, 100, Color.Transparent)
                load_sign(ECU.numero_canali, &H33, &HF, "Numero canali", "Ch", "1", 0, 16, Color.Transparent)
                load_sign(ECU.identita, &H33, &H20, "ID ECU")
                load_sign(ECU.datacollaudo, &H33, &H0, "Data di collaudo")
                load_sign(ECU.collaudatore, &H33, &H30, "Collaudatore")
                load_sign(ECU.datainstallazione, &H33, &H8, "Data di installazione")
                load_sign(ECU.installatore, &H33, &H40, "ID Installatore")
                load_sign(ECU.automobile, &H33, &H60, "ID Installatore")
                load_sign(ECU.targa, &H33, &H80, "ID Installatore")
                load_sign(ECU.sistemautilizz, &H33, &H90, "ID Installatore")
                load_sign(ECU.note, &H33, &HB0, "ID Installatore")
                load_sign(ECU.versione, &H33, &H10, "Versione")
                ' For type 0, pressione.gas moves from &H0/&HC4 to page &H2 offset 7, allows up to
                ' 400, and passes 2 as the extra argument. PressTeorica then sits at offset 9, two
                ' bytes further on, matching that 2.
                load_sign(pressione.gas, &H2, &H7, "Pressione Gas", "Bar", "0,01", 0, 400, 2, Color.Yellow)
                ' The maximum 65536 is 2^16. This call runs after the earlier registration of
                ' riduttore.PressTeorica at &H0/&HF7.
                load_sign(riduttore.PressTeorica, &H2, &H9, "Press Teorica", "°C", "0,01", 0, 65536, 2, Color.Pink)
                load_sign(pressione.sensoregasH, &H58, &H0, "Sensore Gas H", "°C", "1", 0, 255, 1, Color.Red)
                ' mappa_base_pgm uses page &H70, the page of Page_ID. Its offset is &H55 for type
                ' 0 and &H35 otherwise.
                load_sign(iniettore_benzina.mappa_base_pgm, &H70, &H55, "Mappa apertura gas", "ms", "0,1", 0, 250, Color.Transparent)

            ' For other types the identity fields move to page &H50 at irregular spacing. For
            ' example, identita at &H8 and datacollaudo at &H18 are 16 apart, while collaudatore
            ' at &H1E and datainstallazione at &H2E are also 16 apart. interprete is registered
            ' only in this branch.
            Case Else
                ' Tank level uses &HCC here against &HCA for type 0, and numero_canali moves to
                ' &H50/&H55, directly before automobile at &H56.
                load_sign(ECU.tens_livello, &H0, &HCC, "Tank Level", "V", "0,1", 0, 100, 1, Color.Transparent)
                load_sign(ECU.numero_canali, &H50, &H55, "Numero canali", "Ch", "1", 0, 16, 1, Color.Transparent)
                load_sign(ECU.identita, &H50, &H8, "ID ECU")
                load_sign(ECU.datacollaudo, &H50, &H18, "Data di collaudo")
                load_sign(ECU.collaudatore, &H50, &H1E, "Collaudatore")
                load_sign(ECU.datainstallazione, &H50, &H2E, "Data di installazione")
                load_sign(ECU.installatore, &H50, &H34, "ID Installatore")
                load_sign(ECU.automobile, &H50, &H56, "ID Installatore")
                load_sign(ECU.targa, &H50, &H76, "ID Installatore")
                load_sign(ECU.sistemautilizz, &H50, &H7E, "ID Installatore")
                load_sign(ECU.interprete, &H50, &H9E, "ID Installatore")
                load_sign(ECU.note, &H50, &HAE, "ID Installatore")
                load_sign(ECU.versione, &H50, &H0, "Versione")
                ' pressione.gas returns to the &H0/&HC4 address and 0–250 range of the earlier
                ' registration, now with the extra argument 1. PressTeorica likewise returns to
                ' &H0/&HF7, but with the "0,01" scale rather than "1".
                load_sign(pressione.gas, &H0, &HC4, "Pressione Gas", "Bar", "0,01", 0, 250, 1, Color.Yellow)
                load_sign(riduttore.PressTeorica, &H0, &HF7, "Press Teorica", "°C", "0,01", 0, 255, 1, Color.Pink)
                load_sign(pressione.sensoregasH, &H58, &H0, "Sensore Gas H", "°C", "1", 0, 255, 1, Color.Red)
                ' Same signal and label as the type-0 call, at offset &H35 of page &H70 rather
                ' than &H55.
                load_sign(iniettore_benzina.mappa_base_pgm, &H70, &H35, "Mappa apertura gas", "ms", "0,1", 0, 250, Color.Transparent)

        End Select


    End Sub


End Class
