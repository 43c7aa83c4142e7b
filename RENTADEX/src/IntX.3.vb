' Passes the form's data items to load_sign in one fixed sequence, after first setting memap to
' "M8". Most calls hand over a target, two integers, a label, a unit, a scale string, a minimum, a
' maximum and a colour. The identity and text items use a four-argument form. Two calls add an
' extra 2 before the colour. The second argument sorts the calls into groups: 7 for CAN_ items, 0
' and 1 for many live values, 3 and 48 for paired settings, and 51 and 80 for identity text.
' Several targets are passed more than once with different numbers, so the order of the calls
' matters.
Imports KineticaRT.Controls.Gauges.Dial
Partial Public Class IntX
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The method takes no arguments and returns nothing. Its whole effect is the memap assignment
    ''' plus the load_sign calls, which run straight through from top to bottom. ECU.identita,
    ''' ECU.tens_livello, ECU.numero_canali and mappa_base_pgm are each passed several times with
    ''' different numbers. The last call for a target is the last set of numbers it receives, so
    ''' moving blocks around changes that.
    ''' </summary>
    Sub load_addressesIMP8()
        ' memap is assigned before the first load_sign call, so any code that reads it while these
        ' calls run sees "M8".
        memap = "M8"
        ' Every CAN_ item passes 7 as its second argument, and the third argument counts up from
        ' 0. The empty unit, scale "1", range 0 to 255 and Color.Orange are the same in each call.
        load_sign(obd.CAN_CONF, 7, 0, "CAN CONF", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_RXFMSK_L, 7, 1, "CAN RX FILTER MSK L", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_RXFMSK_H, 7, 2, "CAN RX FILTER MSK H", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_RXDLC, 7, 3, "CAN RX DATA LENGHT COUNT", "", "1", 0, 255, Color.Orange)
        ' The receive data bytes take consecutive third arguments: byte n is passed n + 4, so
        ' CAN_RXBYTE0 gets 4 and CAN_RXBYTE7 gets 11. All eight share the label "CAN RX BYTE", so
        ' only the target tells them apart.
        load_sign(obd.CAN_RXBYTE0, 7, 4, "CAN RX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_RXBYTE1, 7, 5, "CAN RX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_RXBYTE2, 7, 6, "CAN RX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_RXBYTE3, 7, 7, "CAN RX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_RXBYTE4, 7, 8, "CAN RX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_RXBYTE5, 7, 9, "CAN RX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_RXBYTE6, 7, 10, "CAN RX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_RXBYTE7, 7, 11, "CAN RX BYTE", "", "1", 0, 255, Color.Orange)

        ' The transmit run follows the receive run one step later. The mask low and high take 12
        ' and 13, the length takes 14, and byte n takes n + 15, so CAN_TXBYTE7 lands on 22.
        load_sign(obd.CAN_TXFMSK_L, 7, 12, "CAN TX FILTER MSK L", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_TXFMSK_H, 7, 13, "CAN TX FILTER MSK H", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_TXDLC, 7, 14, "CAN TX DATA LENGHT COUNT", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_TXBYTE0, 7, 15, "CAN TX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_TXBYTE1, 7, 16, "CAN TX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_TXBYTE2, 7, 17, "CAN TX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_TXBYTE3, 7, 18, "CAN TX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_TXBYTE4, 7, 19, "CAN TX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_TXBYTE5, 7, 20, "CAN TX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_TXBYTE6, 7, 21, "CAN TX BYTE", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_TXBYTE7, 7, 22, "CAN TX BYTE", "", "1", 0, 255, Color.Orange)

        ' The receive ID low and high halves take 23 and 24, right after the last transmit byte.
        load_sign(obd.CAN_RXID_L, 7, 23, "CAN RX ID L", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_RXID_H, 7, 24, "CAN RX ID H", "", "1", 0, 255, Color.Orange)

        ' The high buffer halves run from 25 for H0 to 31 for H6. H7 takes mappabenzina_rpm
        ' instead of a literal, so its number is whatever that field holds when this method runs.
        load_sign(obd.CAN_MSGIDBUFF_H0, 7, 25, "CAN MSG BUFF H", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_H1, 7, 26, "CAN MSG BUFF H", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_H2, 7, 27, "CAN MSG BUFF H", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_H3, 7, 28, "CAN MSG BUFF H", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_H4, 7, 29, "CAN MSG BUFF H", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_H5, 7, 30, "CAN MSG BUFF H", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_H6, 7, 31, "CAN MSG BUFF H", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_H7, 7, mappabenzina_rpm, "CAN MSG BUFF H", "", "1", 0, 255, Color.Orange)

        ' The low buffer halves start again at 47: Ln gets 47 + n, so L0 is 47 and L7 is 54.
        load_sign(obd.CAN_MSGIDBUFF_L0, 7, 47, "CAN MSG BUFF L", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_L1, 7, 48, "CAN MSG BUFF L", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_L2, 7, 49, "CAN MSG BUFF L", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_L3, 7, 50, "CAN MSG BUFF L", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_L4, 7, 51, "CAN MSG BUFF L", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_L5, 7, 52, "CAN MSG BUFF L", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_L6, 7, 53, "CAN MSG BUFF L", "", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_MSGIDBUFF_L7, 7, 54, "CAN MSG BUFF L", "", "1", 0, 255, Color.Orange)


        ' CAN_RPM is the only CAN item whose upper bound is 65535, the largest unsigned 16-bit
        ' value; the other CAN items keep 255. The third arguments here do not follow call order.
        ' SPEED at 206 comes after SYSTEM at 208, and LOAD at 205 is listed before the trimmers at
        ' 199 and 200.
        load_sign(obd.CAN_RPM, 7, 196, "CAN RPM", "RPM", "1", 0, 65535, Color.Orange)
        load_sign(obd.CAN_TEMP, 7, 198, "CAN TEMP", "TEMP", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_LOAD, 7, 205, "CAN LOAD", "LOAD", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_TRIMMER_VEL1, 7, 199, "CAN TRIMMER VEL1", "TRIMMER BANK1 VEL", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_TRIMMER_LEN1, 7, 200, "CAN TRIMMER LEN1", "TRIMMER BANK1 LEN", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_SYSTEM, 7, 208, "CAN SYSTEM", "SYSTEM", "1", 0, 255, Color.Orange)
        load_sign(obd.CAN_SPEED, 7, 206, "CAN SPEED", "SPEED", "1", 0, 255, Color.Orange)

        ' Both lambda items use the scale string "0,001" with an upper bound of 1000. They differ
        ' only in target, third argument (221 against 223) and colour.
        load_sign(lambda.primaria, 0, 221, "Lambda1", "V", "0,001", 0, 1000, Color.Orange)
        load_sign(lambda.secondaria, 0, 223, "Lambda2", "V", "0,001", 0, 1000, Color.OrangeRed)

        ' stato and statoee share the third argument 6 and differ only in the second, 3 against
        ' 48. The same 3/48 pairing with matching third arguments recurs for F1–F4 against
        ' F1R–F4R, for tempo_speed_up and for InjStrat against InjStratRAM.
        load_sign(commutatore.stato, 3, 6, "Stato Commut.", "", "B", 0, 255, Color.Transparent)
        load_sign(commutatore.statoee, 48, 6, "Stato Commut.", "", "B", 0, 255, Color.Transparent)
        ' Gas pressure and map share the scale "0,01" and the range 0 to 250. The three
        ' temperatures that follow use scale "1" with an upper bound of 100.
        load_sign(pressione.gas, 0, 212, "Pressione Gas", "Bar", "0,01", 0, 250, Color.Yellow)
        load_sign(pressione.map, 0, 225, "Map", "Bar", "0,01", 0, 250, Color.Lime)
        load_sign(temperatura.gas, 0, 211, "Temp. Gas", "°C", "1", 0, 100, Color.Blue)
        load_sign(temperatura.riduttore, 0, 210, "Temp. Riduttore", "°C", "1", 0, 100, Color.Red)
        load_sign(temperatura.scheda, 0, 213, "Temp. ECU", "°C", "1", 0, 100, Color.Pink)

        ' The five ADRES targets all pass 1 with third arguments 13 to 17. They reuse the "Temp.
        ' ECU" label and °C unit, so the label text does not identify them.
        load_sign(temperatura.NTCGasADRES, 1, 15, "Temp. ECU", "°C", "1", 0, 255, Color.Pink)
        load_sign(temperatura.NTCPCBADRES, 1, 17, "Temp. ECU", "°C", "1", 0, 255, Color.Pink)
        load_sign(temperatura.NTCRidADRES, 1, 16, "Temp. ECU", "°C", "1", 0, 255, Color.Pink)
        load_sign(pressione.MapADRES, 1, 13, "Temp. ECU", "°C", "1", 0, 255, Color.Pink)
        load_sign(pressione.PGasADRES, 1, 14, "Temp. ECU", "°C", "1", 0, 255, Color.Pink)
        ' This exact call is made again further down, next to PressioneTeoricaRiduttore, with 1,
        ' 10 and the same display values.
        load_sign(iniettore_gas.ScompensoPressioneRiduttore, 1, 10, "Scompenso Pressione Riduttore", "Bar", "0,01", 0, 255, Color.Violet)

        ' The sensor items take their distinguishing number from the second argument (81, 82, 83,
        ' 84, and later 88) and pass 0 as the third. This is the reverse of the live values, which
        ' share 0 and vary the third.
        load_sign(temperatura.sensore, 81, 0, "Sensore Temp. Riduttore", "°C", "1", 0, 100, Color.Red)

        load_sign(pressione.sensoremap, 83, 0, "Sensore Map", "°C", "1", 0, 255, Color.Red)
        load_sign(pressione.sensoregas, 84, 0, "Sensore Gas", "°C", "1", 0, 255, Color.Red)
        load_sign(temperatura.sensorepcb, 82, 0, "INT RPM", "°C", "1", 0, 255, Color.Red)
        ' The four table targets share the second argument 86 and step the third by 24: 0, 24, 48
        ' and 72. Each table therefore gets a 24-wide slot.
        load_sign(iniettore_gas.TabellaCompensatorePressioneGas, 86, 0, "CPG", "%", "1", 0, 255, Color.Red)
        load_sign(iniettore_gas.TabellaIntegratoreTGAS, 86, 24, "CTG", "%", "1", 0, 255, Color.Red)
        load_sign(iniettore_gas.TabellaIntegratoreMAP, 86, 48, "CPMAP", "%", "1", 0, 255, Color.Red)
        load_sign(iniettore_gas.TabellaIntegratoreRPM, 86, 72, "CRPM", "%", "1", 0, 255, Color.Red)

        load_sign(iniettore_gas.RigaCompensatorePressioneGas, 0, 255, "RowCPG", "n", "1", 0, 255, Color.Red)
        load_sign(iniettore_gas.TempoDiRispostaRiduttore, 0, 130, "Risposta Riduttore", "n", "1", 0, 255, Color.Red)
        ' Apertura and chiusura both use scale "0,1", but their upper bounds differ: 250 against
        ' 2500.
        load_sign(iniettore_benzina.apertura, 0, 148, "Apertura Benzina", "ms", "0,1", 0, 250, Color.Red)
        load_sign(iniettore_benzina.chiusura, 0, 156, "Chiusura Benzina", "ms", "0,1", 0, 2500, Color.Transparent)
        ' Petrol channel n is passed 48 and 38 + n, so Canale1 gets 39 and Canale8 gets 46. The
        ' gas channels further down continue at 47, so the two runs sit back to back.
        load_sign(iniettore_benzina.Canale1, 48, 39, "Canale 1 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale2, 48, 40, "Canale 2 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale3, 48, 41, "Canale 3 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale4, 48, 42, "Canale 4 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale5, 48, 43, "Canale 5 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale6, 48, 44, "Canale 6 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale7, 48, 45, "Canale 7 benzina", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Canale8, 48, 46, "Canale 8 benzina", "ms", "0,1", 0, 255, Color.Transparent)

        load_sign(iniettore_benzina.RPMSource, 48, 71, "Canale RPM", "ms", "0,1", 0, 255, Color.Transparent)

        ' bootloaderflag passes 51 and 255. The three RPMdiv items at 78, 79 and 80 share an upper
        ' bound of 16777215, the largest unsigned 24-bit value.
        load_sign(ECU.bootloaderflag, 51, 255, "Bootloader", "", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.RPMdiv0, 48, 78, "Dividendo RPM0", "", "0,1", 0, 16777215, Color.Transparent)
        load_sign(iniettore_benzina.RPMdiv1, 48, 79, "Dividendo RPM1", "", "0,1", 0, 16777215, Color.Transparent)
        load_sign(iniettore_benzina.RPMdiv2, 48, 80, "Dividendo RPM2", "", "0,1", 0, 16777215, Color.Transparent)
        load_sign(iniettore_benzina.XPtres, 48, 74, "Soglia XtraPulse", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Tinj_Minimo, 48, 76, "Tempo Iniezione Minimo", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.Tinj_Reg, 48, 77, "Tempo Iniezione Regimato", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(pressione.DivisorePgas, 48, 55, "Divisore Pgas", "ms", "0,1", 0, 255, Color.Transparent)
        ' MapEditPoint is passed 240 as its third argument, far above the 48-group numbers around
        ' it.
        load_sign(iniettore_gas.MapEditPoint, 48, 240, "MapEditPoint", "ms", "0.1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.iniezione_campionata, 0, 246, "Iniezione Campionata", "msec", "0,1", 0, 2500, Color.Red)
        load_sign(pressione.map_campionato, 1, 8, "Map Campionato", "Bar", "0,1", 0, 250, Color.Red)
        ' stato_iniettori and presenza both receive 0 and 248. stato_iniettori_2 sits two further
        ' on, at 250.
        load_sign(iniettore_benzina.stato_iniettori, 0, 248, "Stato Iniett. Benzina", "P", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.stato_iniettori_2, 0, 250, "Stato Iniett. Benzina 2 pos", "P", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.presenza, 0, 248, "Presenza Iniett. Benzina", "P", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.stato_attuatori, 0, 116, "Stato Attuatori Gas", "P", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_benzina.stato_attuatori, 0, 117, "Stato Attuatori Benzina", "P", "0,1", 0, 255, Color.Transparent)

        ' mappa_base_v uses second argument 5. mappa_base_pgm is passed here with 112, 53 and
        ' twice more further down with 112, 85. Page_ID is the only other item that uses 112.
        load_sign(iniettore_benzina.mappa_base_v, 5, 0, "Mappa apertura gas", "ms", "0,1", 0, 250, Color.Transparent)
        load_sign(iniettore_benzina.mappa_base_pgm, 112, 53, "Mappa apertura gas", "ms", "0,1", 0, 250, Color.Transparent)
        load_sign(ECU.PGMWBuffer, 4, 0, "Buffer", "n", "0,1", 0, 250, Color.Transparent)

        ' The two gas delay items are bounded at 127 rather than the 255 used by their neighbours.
        load_sign(iniettore_gas.rit_apertura, 0, 196, "Ritardo Apertura Gas", "ms", "0,1", 0, 127, Color.Transparent)
        load_sign(iniettore_gas.rit_chiusura, 0, 197, "Ritardo Chiusura Gas", "ms", "0,1", 0, 127, Color.Brown)
        load_sign(iniettore_gas.TempoRisposta, 6, 10, "Tempo di risposta", "ms", "0,1", 0, 255, Color.Brown)
        load_sign(iniettore_gas.Offset, 48, 56, "Tempo di offset", "ms", "0,1", 0, 255, Color.Brown)
        load_sign(iniettore_gas.RispApertura, 48, 94, "Tempo di offset", "ms", "0,1", 0, 255, Color.Brown)
        load_sign(iniettore_gas.AperturaTest, 3, 56, "Tempo di offset", "ms", "0,1", 0, 255, Color.Brown)

        ' Gas channel n is passed 48 and 46 + n, so Canale1 gets 47 and Canale8 gets 54.
        ' ChannelTest is the exception and uses 1, 12.
        load_sign(iniettore_gas.Canale1, 48, 47, "Canale 1 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale2, 48, 48, "Canale 2 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale3, 48, 49, "Canale 3 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale4, 48, 50, "Canale 4 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale5, 48, 51, "Canale 5 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale6, 48, 52, "Canale 6 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale7, 48, 53, "Canale 7 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Canale8, 48, 54, "Canale 8 gas", "ms", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.ChannelTest, 1, 12, "Canale gas Testato", "ch", "0,1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.apertura, 0, 0, "Apertura Gas", "ms", "0,1", 0, 250, Color.GreenYellow)
        load_sign(iniettore_gas.resistenza, 1, 0, "Resistenza Iniettore Gas", "ohm", "0,1", 0, 250, Color.Transparent)
        ' tempo_speed_up is passed here with 3, 2 and again a few lines down with 48, 2.
        load_sign(iniettore_gas.tempo_speed_up, 3, 2, "Speed up Iniettore Gas", "ms", "0,1", 0, 250, Color.Transparent)
        load_sign(iniettore_gas.presenza, 0, 126, "Stato Iniettori Gas", "", "B", 0, 255, Color.Transparent)
        ' rpm is the only item bounded at 10000.
        load_sign(iniettore_benzina.rpm, 0, 128, "RPM", "G/min", "1", 0, 10000, Color.White)


        load_sign(iniettore_gas.pwm_freq, 48, 0, "PWM Freq", "KHz", "1", 0, 100, Color.Transparent)
        ' duty_cycle is the only call in this method whose minimum is 1 rather than 0.
        load_sign(iniettore_gas.duty_cycle, 48, 1, "Duty Cycle", "%", "1", 1, 100, Color.Transparent)
        load_sign(iniettore_gas.tempo_speed_up, 48, 2, "Speed-up", "msec", "1", 0, 250, Color.Transparent)
        ' Res_min takes 5 and Res_max takes 4, so these numbers run opposite to the call order.
        ' The PGas pair at 26/27 and the Map pair at 28/29 run in ascending order.
        load_sign(iniettore_gas.Res_min, 48, 5, "Res min iniett", "ohm", "1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Res_max, 48, 4, "Res max iniett", "ohm", "1", 0, 255, Color.Transparent)

        load_sign(riduttore.Map_minimo, 48, 28, "Map minimo", "Bar", "1", 0, 255, Color.Transparent)
        load_sign(riduttore.Map_massimo, 48, 29, "Map massimo", "Bar", "1", 0, 255, Color.Transparent)
        load_sign(riduttore.PGas_minimo, 48, 26, "PGas massima", "Bar", "1", 0, 255, Color.Transparent)
        load_sign(riduttore.PGas_massimo, 48, 27, "PGas massima", "Bar", "1", 0, 255, Color.Transparent)

        ' F1–F4 take 8, 24, 36 and 37. The F1R–F4R block just below reuses exactly these numbers
        ' with 3 in place of 48.
        load_sign(commutatore.F1, 48, 8, "Durata fase 1", " sec", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.F2, 48, 24, "Durata fase 2", " sec", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.F3, 48, 36, "Durata fase 3", " sec", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.F4, 48, 37, "Durata fase 4", " sec", "0.1", 0, 255, Color.Transparent)


        load_sign(commutatore.F1R, 3, 8, "Durata fase 1", " sec", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.F2R, 3, 24, "Durata fase 2", " sec", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.F3R, 3, 36, "Durata fase 3", " sec", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.F4R, 3, 37, "Durata fase 4", " sec", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.pressgasmax, 48, 35, "pressione scarico", " V", "0.1", 0, 255, Color.Transparent)

        ' The AvvisoAcustico and Avviso items pass an empty label. Apart from the target, their
        ' third argument (58 to 69) is the only value that tells them apart. EventiAvvisi takes
        ' 62, between the lengths and the other Avviso items.
        load_sign(commutatore.AvvisoAcustico1_Lung1, 48, 58, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoAcustico1_Lung0, 48, 59, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoAcustico2_Lung1, 48, 60, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoAcustico2_Lung0, 48, 61, "", " V", "0.1", 0, 255, Color.Transparent)

        load_sign(commutatore.AvvisoPassaggioGas, 48, 63, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoPassaggioBenzina, 48, 64, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoCommutazioneAvv, 48, 65, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoSpegnimentoMotore, 48, 66, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoAutocommutazione, 48, 67, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoErroriRilevati, 48, 68, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.AvvisoRiserva, 48, 69, "", " V", "0.1", 0, 255, Color.Transparent)

        load_sign(commutatore.EventiAvvisi, 48, 62, "", " V", "0.1", 0, 255, Color.Transparent)
        ' l1–l4 take 12 to 15 with an upper bound of 50. Their l1h–l4h counterparts further down
        ' take 90 to 93 with an upper bound of 255.
        load_sign(commutatore.l1, 48, 12, "Livello1", " V", "0.1", 0, 50, Color.Transparent)
        load_sign(commutatore.l2, 48, 13, "Livello2", " V", "0.1", 0, 50, Color.Transparent)
        load_sign(commutatore.l3, 48, 14, "Livello3", " V", "0.1", 0, 50, Color.Transparent)
        load_sign(commutatore.l4, 48, 15, "Livello4", " V", "0.1", 0, 50, Color.Transparent)
        load_sign(commutatore.levelspeed, 48, 73, "Velocità livello", "", "0.1", 0, 50, Color.Transparent)
        load_sign(commutatore.tcomm, 48, 9, "Temp.Commutaz.", "°C", "1", 0, 100, Color.Transparent)
        load_sign(commutatore.tacomm, 48, 10, "Temp.Autocomm.", "°C", "1", 0, 100, Color.Transparent)
        ' pcommup and pcommdo both receive 48 and 11, so the two targets get identical numbers and
        ' differ only in their label.
        load_sign(commutatore.pcommup, 48, 11, "Press.Comm.up", " Bar", "1", 0, 100, Color.Transparent)
        load_sign(commutatore.pcommdo, 48, 11, "Press.Comm.do", " Bar", "1", 0, 100, Color.Transparent)
        load_sign(commutatore.lowpcomm, 48, 16, "Press.Min Gas", " Bar", "1", 0, 255, Color.Transparent)
        ' livello is bounded 0 to 4.
        load_sign(commutatore.livello, 0, 121, "Livello Carburante", "", "1", 0, 4, Color.Azure)
        load_sign(commutatore.OpzioniUtente, 48, 7, "Opzioni Utente", "", 1, 0, 255, Color.Transparent)
        load_sign(commutatore.OpzioniUtente2, 48, 70, "Opzioni Utente 2", "", 1, 0, 255, Color.Transparent)

        load_sign(iniettore_gas.TrimmerBanco1, 48, 81, "Trimmer Banco 1", "E", "1", 0, 255, Color.Silver)
        load_sign(iniettore_gas.TrimmerBanco2, 48, 82, "Trimmer Banco 2", "E", "1", 0, 255, Color.Silver)
        ' Both voltage items use scale "0,001" with an upper bound of 25000.
        load_sign(ECU.tens_batteria, 0, 208, "V.Batteria", "V", "0,001", 0, 25000, Color.Silver)
        load_sign(ECU.tens_periferiche, 0, 214, "V.Perif", "V", "0,001", 0, 25000, Color.Silver)
        load_sign(ECU.canali_impostati, 48, 3, "Canali impostati", "Ch", "1", 0, 8, Color.Transparent)
        load_sign(ECU.numero_pow_up, 3, 17, "Numero accensioni", "Times", "1", 0, 16777216, Color.Silver)
        ' numero_canali receives 80, 85 here and is later passed 51, 15 twice.
        load_sign(ECU.numero_canali, 80, 85, "Numero canali", "Ch", "1", 0, 16, Color.Transparent)

        ' The identity and text items use the four-argument form: target, two numbers and a label,
        ' with no unit, scale, range or colour. This 80 group is followed further down by a 51
        ' group for the same targets. Several of them share the label "ID Installatore".
        load_sign(ECU.identita, 80, 8, "ID ECU")
        load_sign(ECU.datacollaudo, 80, 24, "Data di collaudo")
        load_sign(ECU.collaudatore, 80, 30, "Collaudatore")
        load_sign(ECU.versione, 80, 0, "Versione")
        load_sign(ECU.versioneEE, 51, 224, "Versione")
        load_sign(ECU.datainstallazione, 80, 46, "Data di installazione")
        load_sign(ECU.installatore, 80, 52, "ID Installatore")
        ' Page_ID is the only item in this block that gets the full argument list.
        load_sign(ECU.Page_ID, 112, 48, "Pagina ID", "", "0,1", 0, 250, Color.Transparent)
        load_sign(ECU.automobile, 80, 86, "ID Installatore")
        load_sign(ECU.targa, 80, 118, "ID Installatore")
        load_sign(ECU.sistemautilizz, 80, 126, "ID Installatore")
        load_sign(ECU.interprete, 80, 158, "ID Installatore")
        load_sign(ECU.note, 80, 174, "ID Installatore")


        ' The two current error items are consecutive at 252 and 253. The frozen one belongs to
        ' the 48 group at 21.
        load_sign(ECU.ErroriCorrenti1, 0, 252, "Errori 1", "E", "1", 0, 255, Color.Silver)
        load_sign(ECU.ErroriCorrenti2, 0, 253, "Errori 2", "E", "1", 0, 255, Color.Silver)
        load_sign(ECU.ErroriCongelati1, 48, 21, "Errori Congelati1", "E", "1", 0, 255, Color.Silver)

        ' tens_livello gets 0, 220 here, the same pair buzztonelenght receives two lines below. It
        ' is passed again with 0, 202 and later with 0, 218.
        load_sign(ECU.tens_livello, 0, 220, "Tank Level", "V", "0,1", 0, 100, Color.Transparent)
        load_sign(commutatore.buzztone, 0, 219, "Beep Tone", "", "0,1", 0, 100, Color.Transparent)
        load_sign(commutatore.buzztonelenght, 0, 220, "Beep Lenght", "", "0,1", 0, 100, Color.Transparent)

        ' The integrator values pass 4 with third arguments 69 to 76. The four cursors take 64 to
        ' 67 in the order PGAS, MAP, TGAS, RPM.
        load_sign(iniettore_gas.PressioneTeoricaRiduttore, 1, 11, "Pressione Teorica Riduttore", "Bar", "1", 0, 255, Color.DarkOrange)
        load_sign(iniettore_gas.ScompensoPressioneRiduttore, 1, 10, "Scompenso Pressione Riduttore", "Bar", "0,01", 0, 255, Color.Violet)
        load_sign(iniettore_gas.IntegratorePressioneGas, 4, 69, "Integratore Pressione Riduttore", "Bar", "1", 0, 255, Color.Yellow)
        load_sign(iniettore_gas.IntegratoreTemperaturaGas, 4, 71, "Integratore Temperatura Gas", "", "1", 0, 255, Color.Salmon)
        load_sign(iniettore_gas.IntegratoreMAP, 4, 70, "Integratore MAP", "", "1", 0, 255, Color.Green)
        load_sign(iniettore_gas.IntegratoreGAS, 4, 74, "Integratore GAS", "", "1", 0, 255, Color.YellowGreen)
        load_sign(iniettore_gas.IntegratoreMappa, 4, 76, "Integratore Mappa", "", "1", 0, 255, Color.BlueViolet)
        load_sign(iniettore_gas.IntegratoreRPM, 4, 72, "Integratore RPM", "", "1", 0, 255, Color.BlueViolet)
        load_sign(iniettore_gas.CursoreIntegratorePressioneGas, 4, 64, "Cursore Integratore PGAS", "", "1", 0, 255, Color.BlueViolet)
        load_sign(iniettore_gas.CursoreIntegratoreMAP, 4, 65, "Cursore Integratore MAP", "", "1", 0, 255, Color.BlueViolet)
        load_sign(iniettore_gas.CursoreIntegratoreTemperaturaGas, 4, 66, "Cursore Integratore TGAS", "", "1", 0, 255, Color.BlueViolet)
        load_sign(iniettore_gas.CursoreIntegratoreRPM, 4, 67, "Cursore Integratore RPM", "", "1", 0, 255, Color.BlueViolet)
        ' InjStrat and InjStratRAM share the third argument 57 and differ as 48 against 3.
        load_sign(iniettore_gas.InjStrat, 48, 57, "", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.InjStratRAM, 3, 57, "", " V", "0.1", 0, 255, Color.Transparent)

        ' The TimerVita seconds and minutes take 3 with 30 and 31 and an upper bound of 255. The
        ' hour item takes mappabenzina_rpm as its third argument and 16777215 as its upper bound.
        load_sign(ECU.TimerVitaSec, 3, 30, "TimerVita", "sec", "1", 0, 255, Color.Silver)
        load_sign(ECU.TimerVitaMin, 3, 31, "TimerVita", "min", "1", 0, 255, Color.Silver)
        load_sign(ECU.TimerVitaHou, 3, mappabenzina_rpm, "TimerVita", "min", "1", 0, 16777215, Color.Silver)

        ' The gas timer set uses the fixed numbers 83, 84 and 85, the same bounds as the set above
        ' and the same 3 as its second argument.
        load_sign(ECU.TimerVitaSecGas, 3, 83, "TimerVitaGas", "sec", "1", 0, 255, Color.Silver)
        load_sign(ECU.TimerVitaMinGas, 3, 84, "TimerVitaGas", "min", "1", 0, 255, Color.Silver)
        load_sign(ECU.TimerVitaHouGas, 3, 85, "TimerVitaGas", "min", "1", 0, 16777215, Color.Silver)
        ' Offset_time and Gain take consecutive numbers, 128 and 129, in the 48 group.
        load_sign(iniettore_gas.Offset_time, 48, 128, "Offset time", "ms", "1", 0, 255, Color.Transparent)
        load_sign(iniettore_gas.Gain, 48, 129, "Gain percent", "%", "1", 0, 255, Color.Transparent)
        load_sign(ECU.ECU_type, 51, 208, "Tipo ECU", "", "1", 0, 255, Color.Silver)
        load_sign(ECU.tens_livello, 0, 202, "Tank Level", "V", "0,1", 0, 100, Color.Transparent)
        load_sign(ECU.numero_canali, 51, 15, "Numero canali", "Ch", "1", 0, 16, Color.Transparent)


        ' This block covers the same identity targets as the 80 block above, now with 51.
        ' ECU.identita again takes mappabenzina_rpm.
        load_sign(ECU.identita, 51, mappabenzina_rpm, "ID ECU")
        load_sign(ECU.datacollaudo, 51, 0, "Data di collaudo")
        load_sign(ECU.collaudatore, 51, 48, "Collaudatore")
        load_sign(ECU.datainstallazione, 51, 8, "Data di installazione")
        load_sign(ECU.installatore, 51, 64, "ID Installatore")
        load_sign(ECU.automobile, 51, 96, "ID Installatore")
        load_sign(ECU.targa, 51, 128, "ID Installatore")
        load_sign(ECU.sistemautilizz, 51, 144, "ID Installatore")
        load_sign(ECU.note, 51, 176, "ID Installatore")
        load_sign(ECU.versione, 51, 16, "Versione")
        ' PSIRPM passes 48, 89, just before the l1h–l4h run at 90 to 93.
        load_sign(iniettore_gas.PSIRPM, 48, 89, "Prescaler Int RPM", "E", "1", 0, 255, Color.Silver)


        ' These calls use the ten-argument form, which adds a 2 between the maximum and the
        ' colour. pressione.gas was passed earlier with 0, 212 and is passed here with 2, 7.
        load_sign(pressione.gas, 2, 7, "Pressione Gas", "Bar", "0,01", 0, 400, 2, Color.Yellow)
        load_sign(riduttore.PressTeorica, 2, 9, "Press Teorica", "°C", "0,01", 0, 65536, 2, Color.Pink)


        ' sensoregasH follows the same pattern as the other sensor items: 88 as the second
        ' argument and 0 as the third.
        load_sign(pressione.sensoregasH, 88, 0, "Sensore Gas H", "°C", "1", 0, 255, Color.Red)


        ' TabellaIntegratoreMATRIX passes 96 for both numbers. IntegratoreRPMAP passes 2, 11, next
        ' to PressTeorica's 2, 9.
        load_sign(iniettore_gas.TabellaIntegratoreMATRIX, 96, 96, "CMATRIX", "%", "1", 0, 255, Color.Red)
        load_sign(iniettore_gas.IntegratoreRPMAP, 2, 11, "IRPMAP", "%", "1", 0, 255, Color.Red)
        load_sign(iniettore_benzina.mappa_base_pgm, 112, 85, "Mappa apertura gas", "ms", "0,1", 0, 250, Color.Transparent)
        ' PGas_massimoH takes 95, directly after RispApertura's 94.
        load_sign(riduttore.PGas_massimoH, 48, 95, "PGas massimah", "Bar", "1", 0, 255, Color.Transparent)

        load_sign(commutatore.l1h, 48, 90, "Livello1h", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.l2h, 48, 91, "Livello2h", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.l3h, 48, 92, "Livello3h", " V", "0.1", 0, 255, Color.Transparent)
        load_sign(commutatore.l4h, 48, 93, "Livello4h", " V", "0.1", 0, 255, Color.Transparent)

        ' This is the third tens_livello call, now with 0, 218. numero_canali follows with 51, 15,
        ' the same as its earlier call.
        load_sign(ECU.tens_livello, 0, 218, "Tank Level", "V", "0,1", 0, 100, Color.Transparent)

        load_sign(ECU.numero_canali, 51, 15, "Numero canali", "Ch", "1", 0, 16, Color.Transparent)


        ' This block repeats the 51 identity block above word for word. A change to one copy has
        ' to be made in the other too, or the targets end on different numbers.
        load_sign(ECU.identita, 51, mappabenzina_rpm, "ID ECU")
        load_sign(ECU.datacollaudo, 51, 0, "Data di collaudo")
        load_sign(ECU.collaudatore, 51, 48, "Collaudatore")
        load_sign(ECU.datainstallazione, 51, 8, "Data di installazione")
        load_sign(ECU.installatore, 51, 64, "ID Installatore")
        load_sign(ECU.automobile, 51, 96, "ID Installatore")
        load_sign(ECU.targa, 51, 128, "ID Installatore")
        load_sign(ECU.sistemautilizz, 51, 144, "ID Installatore")
        load_sign(ECU.note, 51, 176, "ID Installatore")
        load_sign(ECU.versione, 51, 16, "Versione")

        ' PressTeorica, sensoregasH and mappa_base_pgm are passed again with the same arguments as
        ' their earlier calls. These lines do not change the numbers each target last receives.
        load_sign(riduttore.PressTeorica, 2, 9, "Press Teorica", "°C", "0,01", 0, 65536, 2, Color.Pink)


        load_sign(pressione.sensoregasH, 88, 0, "Sensore Gas H", "°C", "1", 0, 255, Color.Red)
        load_sign(iniettore_benzina.mappa_base_pgm, 112, 85, "Mappa apertura gas", "ms", "0,1", 0, 250, Color.Transparent)

    End Sub
End Class
