' Shows one labelled link that opens a program window when clicked. Clicks on the control itself,
' its led, its label or its link all go to handleclick with the control's own Name, so that name
' alone decides what opens. Unless wizard mode is on, handleclick marks the XLC as modified and
' points the viewer at a temp file. For "P1" it opens a new chart; for the other names it sets the
' shared settarget value and then calls RentaDex_Browser.setwinopen.
Option Explicit On
Public Class XLCParCont

    ''' <summary>
    ''' Only the link caption is set here; file and param are not used.
    ''' </summary>
    Public Sub Create(ByVal file As String, ByVal linkname As String, ByVal param As String)
        Link.Text = linkname
    End Sub

    Private Sub XLCParCont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Me.Name is passed rather than sender, so a click on any part of the control takes the
        ' same branch, for example "P3" for every part.
        handleclick(Me.Name)
    End Sub


    Private Sub led_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles led.Click
        handleclick(Me.Name)
    End Sub

    Private Sub Label_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label.Click
        handleclick(Me.Name)
    End Sub

    Private Sub Link_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link.LinkClicked
        handleclick(Me.Name)
    End Sub

    ''' <summary>
    ''' p is matched against "P1" to "P15"; any other value still updates the viewer state but opens
    ''' no window.
    ''' </summary>
    Public Sub handleclick(ByVal p As String)
        ' In wizard mode a click has no effect at all.
        If Not WIZMODE Then
            XLCMODIF = True
            XLCViewer.TopMost = False


            XLCViewer.TARGETFILE = My.Application.Info.DirectoryPath & "\TempXLC.xlc"
            ' The title names the original file with a trailing "*", while TARGETFILE points at
            ' TempXLC.xlc in the application directory.
            XLCViewer.Text = VarApp.nome_applicazione & " " & versioneapplicazione & " - " & IO.Path.GetFileNameWithoutExtension(XLCViewer.ORTARGETFILE) & "*"
            IntX.SOURCE = "XLC"
            Select Case p
                Case "P1"
                    Dim nuovo As New RentaDex_Chart
                    tipo_grafico = "mappa_base"
                    nuovo.PASSMAP = True
                    ' aggmaplock is true only while the chart is shown and brought to front.
                    nuovo.aggmaplock = True
                    nuovo.Show()
                    nuovo.BringToFront()
                    nuovo.aggmaplock = False

                Case "P2"
                    settarget = "ginj"
                    RentaDex_Browser.setwinopen()
                Case "P3"
                    settarget = "canalizz"
                    RentaDex_Browser.setwinopen()
                Case "P4"
                    settarget = "comm"
                    RentaDex_Browser.setwinopen()
                Case "P5"
                    settarget = "livello"
                    RentaDex_Browser.setwinopen()
                Case "P6"
                    settarget = "acustico"
                    RentaDex_Browser.setwinopen()
                Case "P7"
                    settarget = "ridutt"
                    RentaDex_Browser.setwinopen()
                ' P8 through P11 all open the same "sens" target.
                Case "P8"
                    settarget = "sens"
                    RentaDex_Browser.setwinopen()
                Case "P9"
                    settarget = "sens"
                    RentaDex_Browser.setwinopen()
                Case "P10"
                    settarget = "sens"
                    RentaDex_Browser.setwinopen()
                Case "P11"
                    settarget = "sens"
                    RentaDex_Browser.setwinopen()

                Case "P12"
                    ' And evaluates all three conditions. The matrix form opens directly only when
                    ' the link text matches the translated "MatrInt" word and both flags are set.
                    ' The grid is initialised before Show, then filled from MatrixIntBK.
                    If Link.Text = Languages.GetWord("MatrInt") And XLC.Flag_IntMatrix And MatrixIntFlag Then
                        MatrixIntFrm.MatrixTrim1.GridInit()
                        MatrixIntFrm.Show()

                        MatrixIntFrm.MatrixTrim1.IntMatrix = MatrixIntBK
                        MatrixIntFrm.MatrixTrim1.GridRefByMatrix()
                        MatrixIntFrm.BringToFront()
                        settarget = "MatrixInt"
                    Else
                        ' With only the XLC flag set, the backup matrix is loaded and the vectors
                        ' rebuilt before MapInt opens.
                        If XLC.Flag_IntMatrix Then
                            MatrixIntFrm.MatrixTrim1.IntMatrix = MatrixIntBK
                            RentaDex_Setwin.GetVectorsByMatrixInt()
                            settarget = "MapInt"
                            RentaDex_Browser.setwinopen()
                        Else
                            settarget = "MapInt"
                            RentaDex_Browser.setwinopen()
                        End If
                    End If
                Case "P13"
                    settarget = "CPG"
                    RentaDex_Browser.setwinopen()
                Case "P14"
                    settarget = "TempInt"
                    RentaDex_Browser.setwinopen()
                Case "P15"
                    ' Same pattern as the MapInt fallback, but for RPMInt.
                    If XLC.Flag_IntMatrix Then
                        MatrixIntFrm.MatrixTrim1.IntMatrix = MatrixIntBK
                        RentaDex_Setwin.GetVectorsByMatrixInt()
                        settarget = "RPMInt"
                        RentaDex_Browser.setwinopen()
                    Else
                        settarget = "RPMInt"
                        RentaDex_Browser.setwinopen()
                    End If

            End Select
        End If
    End Sub

    Private Sub XLCParCont_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    
End Class
