' Edits a gas injection curve plotted against petrol injection time. On load it reads injector and
' map settings through IntX, fills the scrollbars and draws the chart. Every scroll or wheel
' change on a breakpoint first runs ScrollUp or ScrollDo to keep the breakpoints in order and
' above the minimum time. MapConstrVar then copies the controls into shared fields and
' IntX.MapEditPoints, rebuilds IntX.array_mappa_base_gas through refmapbypoints and mkline, and
' redraws the chart with chartref. The firstload flag stops that rebuild from running during load.
Imports SysaVo.ChartFX
Imports Dictionary
Imports VarApp

Partial Public Class RentaDex_InjCurveEditor
    Inherits System.Windows.Forms.Form

    Private Sub RentaDex_InjCurveEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = Variabili_applicazione.VarApp.Icon
        Me.Text = Variabili_applicazione.VarApp.nome_applicazione & " - " & GetWord("ifc")
        Call RefreshForm(Me, Nothing)
        Chart1.AxisX.Title.Text = GetWord("Petrol")

        ' These settings must be read before the Try block below, because it reads iniettore_gas
        ' and iniettore_benzina.
        Call IntX.LeggiParIniez()
        Call IntX.LeggiMapEditPoint()
        Call IntX.LeggiSetupTaratura()
        Call IntX.LeggiSetupIniettoreGas()

        ' Runs before chartref, which plots IntX.array_mappa_base_gas.
        Call RentaDex_Chart.basemapdata_refresh()

        ' A failure at any step here is swallowed, and the remaining controls keep the values they
        ' had.
        Try
            Gain_par = IntX.iniettore_gas.Gain.valore
            ' Offset_time is stored with a bias of 128, so SOFF holds the signed offset. For
            ' example, a stored 140 gives SOFF = 12, shown as "1.2".
            Offset_par = IntX.iniettore_gas.Offset_time.valore - 128
            SOFF.Value = Offset_par
            SMIN.Value = IntX.iniettore_benzina.Tinj_Minimo.valore
            TM.Text = Format(IntX.iniettore_benzina.Tinj_Minimo.valore / 10, "0.0")
            TOFF.Text = Format(IntX.iniettore_gas.Offset_time.valore / 10, "0.0")
        Catch
        End Try

        Call chartref()
        Call REFMAP()

        ' The chart's first two constant lines become a red vertical line on the X axis and a blue
        ' horizontal line on the Y axis.
        constantLine = Chart1.ConstantLines(0)
        constantLine.Color = Color.Red
        constantLine.Axis = AxisItem.X
        constantLine.Width = 2
        constantLine.Style = Drawing2D.DashStyle.Solid

        constantLineH = Chart1.ConstantLines(1)

        constantLineH.Color = Color.Blue
        constantLineH.Axis = AxisItem.Y
        constantLineH.Width = 2
        constantLineH.Style = Drawing2D.DashStyle.Solid

        ' While firstload is True, refmapbypoints only places the markers and skips the mkline
        ' calls. Opening the form therefore does not rewrite the base map that was loaded.
        firstload = True
        MapConstrVar()
        firstload = False
        Timer1.Enabled = True
    End Sub

    Private Sub Chart1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim g As Graphics = e.Graphics
        Dim _TabPage As TabPage = Me.TabControl1.TabPages(e.Index)
        Dim _TabBounds As Rectangle = Me.TabControl1.GetTabRect(e.Index)
        ' The layout rectangle is made 2.8 times wider before the text is drawn in the rotated
        ' coordinate space.
        _TabBounds.Width = _TabBounds.Width * 2.8

        ' RUOTO IL TESTO
        Dim RotateMatrix As New System.Drawing.Drawing2D.Matrix()
        ' Rotates by -90 degrees about the centre of the tab, so the caption is drawn vertically
        ' inside the tab.
        RotateMatrix.RotateAt(-90, New PointF(e.Bounds.X + (e.Bounds.Width / 2), e.Bounds.Y + (e.Bounds.Height / 2)))
        e.Graphics.Transform = RotateMatrix
        RotateMatrix.Dispose()

        Dim _TextBrush As Brush
        ' CAMBIO COLORE SE SELEZIONATO
        If e.State = DrawItemState.Selected Then
            _TextBrush = New SolidBrush(Color.Red)
        Else
            _TextBrush = New SolidBrush(e.ForeColor)
        End If

        ' SCRIVO IL TESTO
        Dim _TabFont = New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Pixel)

        Dim _StringFlag As New StringFormat()
        _StringFlag.Alignment = StringAlignment.Center
        _StringFlag.LineAlignment = StringAlignment.Center
        g.DrawString(_TabPage.Text, _TabFont, _TextBrush, _TabBounds, _StringFlag)
        _StringFlag.Dispose()
        _TabFont.Dispose()
        _TextBrush.Dispose()
    End Sub
    ''' <summary>
    ''' Copies every scrollbar into the shared fields and edit points, updates the text boxes,
    ''' rebuilds the base gas map from the breakpoints and redraws. Each scroll and wheel handler
    ''' calls it last, after the ordering has been fixed.
    ''' </summary>
    Public Sub MapConstrVar()


        seg_0 = S0.Value
        seg_a = SA.Value
        seg_b = SB.Value
        seg_c = SC.Value
        seg_d = SD.Value
        Comp = SCOMP.Value
        ' Indices 0 to 3 of MapEditPoints hold breakpoints A to D, and index 9 holds breakpoint 0.
        IntX.MapEditPoints(9) = seg_0
        IntX.MapEditPoints(0) = seg_a
        IntX.MapEditPoints(1) = seg_b
        IntX.MapEditPoints(2) = seg_c
        IntX.MapEditPoints(3) = seg_d

        op = SOFF.Value
        ' Offset_par holds the biased form, SOFF + 128. refmapbypoints subtracts 128 again, so an
        ' SOFF of 12 shifts the gas curve up by 12.
        Offset_par = op + 128
        ' Values are shown divided by ten with one decimal, so a breakpoint of 45 is shown as
        ' "4.5".
        T0.Text = Format(seg_0 / 10, "0.0")
        TA.Text = Format(seg_a / 10, "0.0")
        TB.Text = Format(seg_b / 10, "0.0")
        TC.Text = Format(seg_c / 10, "0.0")
        TD.Text = Format(seg_d / 10, "0.0")
        TCOMP.Text = Format(Comp, "0")
        trim_0 = ST0.Value
        trim_a = STA.Value
        trim_b = STB.Value
        trim_c = STC.Value
        trim_d = STD.Value

        ' Trims and Comp are stored with a bias of 128, so negative values can be kept. Trim 0 at
        ' index 10 is stored without the bias.
        IntX.MapEditPoints(4) = trim_a + 128
        IntX.MapEditPoints(5) = trim_b + 128
        IntX.MapEditPoints(6) = trim_c + 128
        IntX.MapEditPoints(7) = trim_d + 128
        IntX.MapEditPoints(8) = 128 + Comp
        IntX.MapEditPoints(10) = trim_0
        TT0.Text = Format(trim_0 / 10, "0.0")
        ' These trims are shown as raw integers, unlike trim 0, which is shown divided by ten.
        TTA.Text = (trim_a)
        TTB.Text = (trim_b)
        TTC.Text = (trim_c)
        TTD.Text = (trim_d)
        TCOMP.Text = (Comp)
        ' TMN is the minimum petrol time, but never less than 20. A Tinj_Minimo of 15 gives TMN =
        ' 20, and 30 gives 30.
        TMN = 20
        If IntX.iniettore_benzina.Tinj_Minimo.valore > 20 Then
            TMN = IntX.iniettore_benzina.Tinj_Minimo.valore
        End If
        TM.Text = Format(TMN / 10, "0.0")

        TOFF.Text = Format(op / 10, "0.0")
        ' The order matters: the map array has to be rebuilt before chartref plots it.
        Call refmapbypoints()
        Call chartref()
        ' The biased offset is written back, so the setting keeps the same form it was read in.
        IntX.iniettore_gas.Offset_time.valore = Offset_par
        Timer3.Enabled = True

    End Sub
    ''' <summary>
    ''' Pushes later breakpoints upward, so that A &lt; B &lt; C &lt; D holds after one of them has
    ''' been raised. Breakpoints are checked in order, so one push can cascade: with SA = 50, SB =
    ''' 50 and SC = 51, SB becomes 51 and then SC becomes 52. An exception ends the chain silently.
    ''' </summary>
    Public Sub ScrollUp()
        Try

            ' S0 is clamped to XPtres once it reaches that value, and the value also becomes the
            ' scrollbar maximum.
            If S0.Value >= IntX.iniettore_benzina.XPtres.valore Then
                If S0.Value < IntX.iniettore_benzina.XPtres.valore Then
                    S0.Value = S0.Value + 1
                Else
                    S0.Value = IntX.iniettore_benzina.XPtres.valore
                    S0.Maximum = IntX.iniettore_benzina.XPtres.valore
                End If
            End If

            ' When B has already reached its cap, it is pinned there and the cap becomes its
            ' maximum. C and D use caps of 249 and 248.
            If SA.Value >= SB.Value Then
                If SB.Value < 250 Then
                    SB.Value = SA.Value + 1
                Else
                    SB.Value = 250
                    SB.Maximum = 250
                End If
            End If
            If SB.Value >= SC.Value Then
                If SC.Value < 249 Then
                    SC.Value = SB.Value + 1
                Else
                    SC.Value = 249
                    SC.Maximum = 249
                End If
            End If
            If SC.Value >= SD.Value Then
                If SD.Value < 248 Then
                    SD.Value = SC.Value + 1
                Else
                    SD.Value = 248
                    SD.Maximum = 248
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Works from D downward, lowering each earlier breakpoint below the one above it. The floors
    ''' are relative to Tinj_Minimo: with a minimum of 20, SA stops at 21, SB at 22, SC at 23 and SD
    ''' at 24, and each floor also becomes that scrollbar's Minimum.
    ''' </summary>
    Public Sub ScrollDo()
        Try

            If SD.Value <= SC.Value Then
                If SD.Value > IntX.iniettore_benzina.Tinj_Minimo.valore + 4 Then
                    SC.Value = SD.Value - 1
                Else
                    SD.Value = IntX.iniettore_benzina.Tinj_Minimo.valore + 4
                    SD.Minimum = IntX.iniettore_benzina.Tinj_Minimo.valore + 4
                End If
            End If
            If SC.Value <= SB.Value Then
                If SC.Value > IntX.iniettore_benzina.Tinj_Minimo.valore + 3 Then
                    SB.Value = SC.Value - 1
                Else
                    SC.Value = IntX.iniettore_benzina.Tinj_Minimo.valore + 3
                    SC.Minimum = IntX.iniettore_benzina.Tinj_Minimo.valore + 3
                End If
            End If
            If SB.Value <= SA.Value Then
                If SB.Value > IntX.iniettore_benzina.Tinj_Minimo.valore + 2 Then
                    SA.Value = SB.Value - 1
                Else
                    SB.Value = IntX.iniettore_benzina.Tinj_Minimo.valore + 2
                    SB.Minimum = IntX.iniettore_benzina.Tinj_Minimo.valore + 2
                End If
            End If
            If SA.Value <= IntX.iniettore_benzina.Tinj_Minimo.valore Then
                SA.Value = IntX.iniettore_benzina.Tinj_Minimo.valore + 1
                SA.Minimum = IntX.iniettore_benzina.Tinj_Minimo.valore + 1
            End If


            ' S0 never goes below 1. mkline skips any segment with an endpoint of zero.
            If S0.Value <= 1 Then
                S0.Value = 1
                S0.Minimum = 1
            End If
        Catch
        End Try
    End Sub

    Private Sub T_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOFF.Click, TA.Click, TTA.Click, TB.Click, TTB.Click, TC.Click, TTC.Click, TD.Click, TTD.Click
    End Sub

    ''' <summary>
    ''' Each wheel handler moves its scrollbar, chooses the ordering pass by comparing the new value
    ''' with the field that MapConstrVar last stored, and then rebuilds. A value outside the
    ''' scrollbar range throws, so the rebuild is skipped.
    ''' </summary>
    Private Sub TA_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TA.MouseWheel
        Try

            ' One standard wheel notch reports a Delta of 120, so each notch moves the value by
            ' one step.
            SA.Value = SA.Value + (e.Delta / 120)
            If SA.Value > seg_a Then
                Call ScrollUp()
            Else
                Call ScrollDo()
            End If

            Call MapConstrVar()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Tb_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TB.MouseWheel
        Try

            SB.Value = SB.Value + (e.Delta / 120)
            If SB.Value > seg_b Then
                Call ScrollUp()
            Else
                Call ScrollDo()
            End If


            Call MapConstrVar()
        Catch ex As Exception

        End Try


    End Sub

    Private Sub Tc_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TC.MouseWheel
        Try

            SC.Value = SC.Value + (e.Delta / 120)
            If SC.Value > seg_c Then
                Call ScrollUp()
            Else
                Call ScrollDo()
            End If

            Call MapConstrVar()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Td_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TD.MouseWheel
        Try

            SD.Value = SD.Value + (e.Delta / 120)
            If SD.Value > seg_d Then
                Call ScrollUp()
            Else
                Call ScrollDo()
            End If


            Call MapConstrVar()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Trim handlers also run ScrollUp or ScrollDo, but those passes only adjust the breakpoint
    ''' scrollbars, not the trims.
    ''' </summary>
    Private Sub TTA_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TTA.MouseWheel
        Try

            STA.Value = STA.Value + (e.Delta / 120)
            If STA.Value > trim_a Then
                Call ScrollUp()
            Else
                Call ScrollDo()
            End If


            Call MapConstrVar()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TTB_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TTB.MouseWheel
        Try

            STB.Value = STB.Value + (e.Delta / 120)
            If STB.Value > trim_b Then
                Call ScrollUp()
            Else
                Call ScrollDo()
            End If

            Call MapConstrVar()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TTC_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TTC.MouseWheel
        Try

            STC.Value = STC.Value + (e.Delta / 120)
            If STC.Value > trim_c Then
                Call ScrollUp()
            Else
                Call ScrollDo()
            End If


            Call MapConstrVar()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TTD_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TTD.MouseWheel
        Try

            STD.Value = STD.Value + (e.Delta / 120)
            If STD.Value > trim_d Then
                Call ScrollUp()
            Else
                Call ScrollDo()
            End If

            Call MapConstrVar()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The direction is taken from the change against seg_a. A rise sends the ordering pass upward,
    ''' anything else sends it downward.
    ''' </summary>
    Private Sub SA_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SA.Scroll
        If SA.Value > seg_a Then
            Call ScrollUp()
        Else
            Call ScrollDo()
        End If


        Call MapConstrVar()
    End Sub

    Private Sub Sb_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SB.Scroll
        If SB.Value > seg_b Then
            Call ScrollUp()
        Else
            Call ScrollDo()
        End If

        Call MapConstrVar()
    End Sub

    Private Sub sc_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SC.Scroll
        If SC.Value > seg_c Then
            Call ScrollUp()
        Else
            Call ScrollDo()
        End If

        Call MapConstrVar()
    End Sub

    Private Sub Sd_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SD.Scroll
        If SD.Value > seg_d Then
            Call ScrollUp()
        Else
            Call ScrollDo()
        End If

        Call MapConstrVar()
    End Sub

    ''' <summary>
    ''' Trim and offset scrollbars have no ordering constraint, so they only rebuild.
    ''' </summary>
    Private Sub STA_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles STA.Scroll
        Call MapConstrVar()
    End Sub

    Private Sub STb_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles STB.Scroll
        Call MapConstrVar()
    End Sub

    Private Sub STc_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles STC.Scroll
        Call MapConstrVar()
    End Sub

    Private Sub STd_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles STD.Scroll
        Call MapConstrVar()
    End Sub

    Private Sub SOFF_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SOFF.Scroll
        Call MapConstrVar()
    End Sub

    ''' <summary>
    ''' The offset has no ordering pass. The new SOFF value is picked up by MapConstrVar.
    ''' </summary>
    Private Sub TOFF_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TOFF.MouseWheel
        Try

            SOFF.Value = SOFF.Value + (e.Delta / 120)
            MapConstrVar()
        Catch

        End Try
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub
    ''' <summary>
    ''' Adds one to the numeric value of any object's text through late binding. Val reads the
    ''' leading number, so non-numeric text becomes "1".
    ''' </summary>
    Sub trimtxt(ByVal dest As Object)


        dest.text = (Val(dest.text) + 1)


    End Sub

    ''' <summary>
    ''' Plots two series over 250 petrol steps. Series 0 is the gas time taken from the base map,
    ''' and series 1 is the petrol time itself as a reference diagonal.
    ''' </summary>
    Sub chartref()
        Try
            Chart1.OpenData(COD.Values, 1, 250)
            Chart1.Visible = True
            Chart1.NValues = 1
            Chart1.Series(0).Visible = True
            Chart1.Series(1).Visible = True
            Dim n As String
            Dim i As Integer

            For i = 0 To 249 Step 1
                ' Map entries are 127 plus the gas-minus-petrol gap in steps. An entry of 131 at i
                ' = 50 gives a gap of 0.4, so the point is plotted at 5.0 + 0.4 = 5.4.
                n = (CInt(IntX.array_mappa_base_gas(i * 1 + 0)) - 127) / 10
                Chart1.Value(0, i) = i / 10 + n
            Next

            For i = 0 To 249 Step 1
                Chart1.Value(1, i) = i / 10
            Next
            Chart1.CloseData(COD.Values)
            Chart1.AxisX.Visible = True
            Chart1.AxisY.Visible = True
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Highlights the minimum time and the five breakpoints on series 0. Outside first load, it
    ''' then rebuilds the whole base map as seven consecutive linear segments.
    ''' </summary>
    Sub refmapbypoints()
        Dim i As Integer
        ' Clears every marker first, so markers at old breakpoint positions do not stay on the
        ' chart.
        For i = 0 To 250 Step 1
            Chart1.Point(0, i).MarkerShape = 0
            Chart1.Point(0, i).Color = Color.Blue
        Next
        ' The minimum-time point gets a red marker. Each breakpoint then gets its own colour.
        Chart1.Point(0, TMN).MarkerSize = 4
        Chart1.Point(0, TMN).MarkerShape = 3
        Chart1.Point(0, TMN).Color = Color.Red
        Chart1.Point(0, TMN).Border = False

        Chart1.Point(0, seg_0).MarkerSize = 4
        Chart1.Point(0, seg_0).MarkerShape = 9
        Chart1.Point(0, seg_0).Color = Color.Gray
        Chart1.Point(0, seg_0).Border = False

        Chart1.Point(0, seg_a).MarkerSize = 4
        Chart1.Point(0, seg_a).MarkerShape = 2
        Chart1.Point(0, seg_a).Color = Color.Yellow
        Chart1.Point(0, seg_a).Border = False

        Chart1.Point(0, seg_b).MarkerSize = 4
        Chart1.Point(0, seg_b).MarkerShape = 2
        Chart1.Point(0, seg_b).Color = Color.Green
        Chart1.Point(0, seg_b).Border = False

        Chart1.Point(0, seg_c).MarkerSize = 4
        Chart1.Point(0, seg_c).MarkerShape = 2
        Chart1.Point(0, seg_c).Color = Color.Blue
        Chart1.Point(0, seg_c).Border = False

        Chart1.Point(0, seg_d).MarkerSize = 4
        Chart1.Point(0, seg_d).MarkerShape = 2
        Chart1.Point(0, seg_d).Color = Color.Black
        Chart1.Point(0, seg_d).Border = False

        If Not firstload Then
            ' Petrol 1 to seg_0 maps onto gas 1 to seg_0 + trim_0, and seg_0 to TMN joins that end
            ' to TMN plus the offset. If TMN is below seg_0, the second segment is empty.
            Call mkline(1, seg_0, 1, seg_0 + trim_0)
            Call mkline(seg_0, TMN, seg_0 + trim_0, TMN + (Offset_par - 128))
            ' Above TMN, the gas time adds the offset plus a percentage of the time above the
            ' minimum. With TMN = 20, seg_a = 60, an offset of 5, trim_a = 10 and Comp = 0, the
            ' gas end is 60 + 5 + 40 / 100 * 10 = 69. Fractional results are rounded to Integer
            ' when passed to mkline.
            Call mkline(TMN, seg_a, TMN + (Offset_par - 128), seg_a + (Offset_par - 128) + (seg_a - TMN) / 100 * (trim_a + Comp))
            ' Each segment starts at the gas value where the previous one ended. The shared index
            ' is written twice with the same value, so no step appears in the curve.
            Call mkline(seg_a, seg_b, seg_a + (Offset_par - 128) + (seg_a - TMN) / 100 * (trim_a + Comp), seg_b + (Offset_par - 128) + (seg_b - TMN) / 100 * (trim_b + Comp))
            Call mkline(seg_b, seg_c, seg_b + (Offset_par - 128) + (seg_b - TMN) / 100 * (trim_b + Comp), seg_c + (Offset_par - 128) + (seg_c - TMN) / 100 * (trim_c + Comp))
            Call mkline(seg_c, seg_d, seg_c + (Offset_par - 128) + (seg_c - TMN) / 100 * (trim_c + Comp), seg_d + (Offset_par - 128) + (seg_d - TMN) / 100 * (trim_d + Comp))
            ' The last segment runs to 254 and applies only Comp, with no breakpoint trim.
            Call mkline(seg_d, 254, seg_d + (Offset_par - 128) + (seg_d - TMN) / 100 * (trim_d + Comp), 254 + (Offset_par - 128) + (254 - TMN) / 100 * (0 + Comp))
        End If
    End Sub


    ''' <summary>
    ''' Linearly maps petrol times bst..bsp onto gas times gst..gsp, both ends included. Each entry
    ''' stores 127 plus the gas-minus-petrol gap.
    ''' </summary>
    Sub mkline(ByVal bst As Integer, ByVal bsp As Integer, ByVal gst As Integer, ByVal gsp As Integer)
        ' A segment with any endpoint of zero is skipped, and the map there keeps its previous
        ' values.
        If gst <> 0 And gsp <> 0 And bst <> 0 And bsp <> 0 Then
            Try
                ' A zero-width segment is skipped, which avoids a division by zero in the step
                ' calculation.
                If bsp - bst <> 0 Then


                    Dim pas As Object = (gsp - gst) / (bsp - bst)
                    Dim n As Integer
                    ' When bsp is less than bst, the upper bound is negative and the loop writes
                    ' nothing.
                    For n = 0 To (bsp - bst) Step 1
                        Dim gta As Object
                        gta = gst + (n * pas)
                        ' With bst = 20, bsp = 40, gst = 22 and gsp = 46, the step is 1.2. At n =
                        ' 10 the gas value is 34 at index 30, so the stored value is 127 + 4 =
                        ' 131. An index outside the array throws and ends the segment early.
                        IntX.array_mappa_base_gas(bst + n) = 127 + (gta - (bst + n))

                    Next
                End If
            Catch

            End Try
        End If

    End Sub

End Class
