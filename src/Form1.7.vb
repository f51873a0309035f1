' Turns slider positions into a 28-point curve on Chart3 and sends short three-field frames
' through write. Moving VTrackBar5, VTrackBar10 or VTrackBar2 rebuilds the curve from the current
' values of all the sliders. The VTrackBar7 and VTrackBar8 handlers send an on/off value while
' SerialPort1 is open, then call the VTrackBar5 handler so the chart follows. Button45_Click loads
' a file as RTF into RichTextBox1, and Button44_Click splits that box's text at commas and sends
' each entry to its own register. RichTextBox1 carries the data from the loading handler to the
' sending one, and each redraw reads the sliders afresh and keeps nothing between calls.
Option Compare Text

Imports System.Runtime.InteropServices
Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Convert


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The switch handlers send only while this port reports IsOpen. When it is closed they skip
    ''' both the send and the label change, but they still redraw the chart.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to these sliders. On each redraw VTrackBar2
    ''' feeds every point from 410 to 650, VTrackBar5 feeds 400–440, VTrackBar8 feeds 430–475,
    ''' VTrackBar10 feeds 450–500, VTrackBar4 feeds 500–550, VTrackBar9 feeds 590–630 and VTrackBar6
    ''' feeds 610–650.
    ''' </summary>
    Friend WithEvents VTrackBar9 As VIBlend.WinForms.Controls.vTrackBar
    Friend WithEvents VTrackBar8 As VIBlend.WinForms.Controls.vTrackBar
    Friend WithEvents VTrackBar6 As VIBlend.WinForms.Controls.vTrackBar
    Friend WithEvents VTrackBar5 As VIBlend.WinForms.Controls.vTrackBar
    Friend WithEvents VTrackBar4 As VIBlend.WinForms.Controls.vTrackBar
    Friend WithEvents VTrackBar2 As VIBlend.WinForms.Controls.vTrackBar
    Friend WithEvents VTrackBar10 As VIBlend.WinForms.Controls.vTrackBar

    ''' <summary>
    ''' Rebuilds the whole curve from every slider, not only from VTrackBar5. The VTrackBar7 and
    ''' VTrackBar8 handlers call it directly, and it ignores sender and e, so those calls only
    ''' refresh Label23 with VTrackBar5's unchanged value.
    ''' </summary>
    Private Sub VTrackBar5_ValueChanged(sender As Object, e As EventArgs) Handles VTrackBar5.ValueChanged

        ' The Integer value becomes the label text by implicit conversion, and Update repaints the
        ' label at once instead of waiting for the next paint message.
        Label23.Text = VTrackBar5.Value
        Label23.Update()


        ' amax starts at 0, so with every slider at zero the Y axis still spans 0 to 10.
        Dim amax As Integer = 0

        Dim a, a_e, a_f, a_g, a_h, a_i, a_j, a_k, a_l As Integer
        Dim a_m, a_n, a_o, a_p, a_q, a_r, a_s, a_t, a_u As Integer
        Dim a_v, a_w, a_x, a_y, a_z, a_aa, a_ab, a_ac As Integer

        ' Each division yields a Double, and storing it in an Integer rounds to the nearest value
        ' with ties going to even. With VTrackBar5 = 90 and the others at 0: a = 1.125 → 1, a_e =
        ' 4.5 → 4, a_f = 30, a_g = 4.5 → 4 and a_h = 1.125 → 1, so amax is 30 and the axis top is
        ' 40. Small slider values can round to 0 and vanish from the curve.
        a = VTrackBar5.Value / 80
        a_e = VTrackBar5.Value / 20 + VTrackBar2.Value / 20
        a_f = VTrackBar5.Value / 3 + VTrackBar2.Value / 10
        a_g = VTrackBar5.Value / 20 + VTrackBar8.Value / 50 + VTrackBar2.Value / 5
        a_h = VTrackBar5.Value / 80 + VTrackBar8.Value / 20 + VTrackBar7.Value / 50 + VTrackBar2.Value / 2
        ' From here on, VTrackBar5.Value * 0 adds nothing, so VTrackBar5 shapes only the five
        ' points from 400 to 440. This point takes VTrackBar8 and VTrackBar2 at full weight, which
        ' makes it the usual peak whenever either of them is high.
        a_i = VTrackBar5.Value * 0 + VTrackBar8.Value + VTrackBar7.Value / 20 + VTrackBar10.Value / 200 + VTrackBar2.Value
        a_j = VTrackBar5.Value * 0 + VTrackBar8.Value / 20 + VTrackBar7.Value + VTrackBar10.Value / 80 + VTrackBar2.Value / 2
        a_k = VTrackBar5.Value * 0 + VTrackBar8.Value / 50 + VTrackBar7.Value / 20 + VTrackBar10.Value / 2 + VTrackBar2.Value / 2.8
        a_l = VTrackBar5.Value * 0 + VTrackBar7.Value / 50 + VTrackBar10.Value / 60 + VTrackBar2.Value / 3
        a_m = VTrackBar5.Value * 0 + VTrackBar10.Value / 200 + VTrackBar2.Value / 4
        a_n = VTrackBar5.Value * 0 + VTrackBar4.Value / 200 + VTrackBar10.Value / 400 + VTrackBar2.Value / 5
        a_o = VTrackBar5.Value * 0 + VTrackBar4.Value / 100 + VTrackBar2.Value / 4
        a_p = VTrackBar5.Value * 0 + VTrackBar4.Value / 20 + VTrackBar2.Value / 3
        ' VTrackBar4 is divided by 1.7 only here, so it mainly lifts the 530 point, while its
        ' other terms take 1/20 to 1/200 of it.
        a_q = VTrackBar5.Value * 0 + VTrackBar4.Value / 1.7 + VTrackBar2.Value / 2.7
        a_r = VTrackBar5.Value * 0 + VTrackBar4.Value / 20 + VTrackBar2.Value / 2.4
        a_s = VTrackBar5.Value * 0 + VTrackBar4.Value / 100 + VTrackBar2.Value / 2
        a_t = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.9
        a_u = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.8
        a_v = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.75
        a_w = VTrackBar5.Value * 0 + VTrackBar9.Value / 100 + VTrackBar2.Value / 1.8
        a_x = VTrackBar5.Value * 0 + VTrackBar9.Value / 40 + VTrackBar2.Value / 1.9
        ' VTrackBar9 peaks at 610 through its division by 2.4, and VTrackBar6 peaks at 630 through
        ' the /2 in a_aa.
        a_y = VTrackBar5.Value * 0 + VTrackBar9.Value / 2.4 + VTrackBar6.Value / 100 + VTrackBar2.Value / 2.2
        a_z = VTrackBar5.Value * 0 + VTrackBar9.Value / 40 + VTrackBar6.Value / 40 + VTrackBar2.Value / 2.9
        a_aa = VTrackBar5.Value * 0 + VTrackBar9.Value / 100 + VTrackBar6.Value / 2 + VTrackBar2.Value / 4
        a_ab = VTrackBar5.Value * 0 + VTrackBar6.Value / 40 + VTrackBar2.Value / 6
        a_ac = VTrackBar5.Value * 0 + VTrackBar6.Value / 100 + VTrackBar2.Value / 15

        ' These checks keep a running maximum over all 26 values, and their order does not matter.
        ' Because amax starts at 0, a negative value can never pull it below 0.
        If amax < a Then
            amax = a
        End If
        If amax < a_e Then
            amax = a_e
        End If
        If amax < a_f Then
            amax = a_f
        End If
        If amax < a_g Then
            amax = a_g
        End If
        If amax < a_h Then
            amax = a_h
        End If
        If amax < a_i Then
            amax = a_i
        End If
        If amax < a_j Then
            amax = a_j
        End If
        If amax < a_k Then
            amax = a_k
        End If
        If amax < a_l Then
            amax = a_l
        End If
        If amax < a_m Then
            amax = a_m
        End If
        If amax < a_n Then
            amax = a_n
        End If
        If amax < a_o Then
            amax = a_o
        End If
        If amax < a_p Then
            amax = a_p
        End If
        If amax < a_q Then
            amax = a_q
        End If
        If amax < a_r Then
            amax = a_r
        End If
        If amax < a_s Then
            amax = a_s
        End If
        If amax < a_t Then
            amax = a_t
        End If
        If amax < a_u Then
            amax = a_u
        End If
        If amax < a_v Then
            amax = a_v
        End If
        If amax < a_w Then
            amax = a_w
        End If
        If amax < a_x Then
            amax = a_x
        End If
        If amax < a_y Then
            amax = a_y
        End If
        If amax < a_z Then
            amax = a_z
        End If
        If amax < a_aa Then
            amax = a_aa
        End If
        If amax < a_ab Then
            amax = a_ab
        End If
        If amax < a_ac Then
            amax = a_ac
        End If

        ' Clearing first makes each redraw replace the points instead of adding to them. The zero
        ' points at 390 and 660 pin both ends of the curve to the baseline. The x step is 10
        ' except around 450, 465, 475 and 480, where it is 15, 10 and 5.
        Chart3.Series("spektrum").Points.Clear()
        Chart3.Series("spektrum").Points.AddXY(390, 0)
        Chart3.Series("spektrum").Points.AddXY(400, a)
        Chart3.Series("spektrum").Points.AddXY(410, a_e)
        Chart3.Series("spektrum").Points.AddXY(420, a_f)
        Chart3.Series("spektrum").Points.AddXY(430, a_g)
        Chart3.Series("spektrum").Points.AddXY(440, a_h)
        Chart3.Series("spektrum").Points.AddXY(450, a_i)
        Chart3.Series("spektrum").Points.AddXY(465, a_j)
        Chart3.Series("spektrum").Points.AddXY(475, a_k)
        Chart3.Series("spektrum").Points.AddXY(480, a_l)
        Chart3.Series("spektrum").Points.AddXY(490, a_m)
        Chart3.Series("spektrum").Points.AddXY(500, a_n)
        Chart3.Series("spektrum").Points.AddXY(510, a_o)
        Chart3.Series("spektrum").Points.AddXY(520, a_p)
        Chart3.Series("spektrum").Points.AddXY(530, a_q)
        Chart3.Series("spektrum").Points.AddXY(540, a_r)
        Chart3.Series("spektrum").Points.AddXY(550, a_s)
        Chart3.Series("spektrum").Points.AddXY(560, a_t)
        Chart3.Series("spektrum").Points.AddXY(570, a_u)
        Chart3.Series("spektrum").Points.AddXY(580, a_v)
        Chart3.Series("spektrum").Points.AddXY(590, a_w)
        Chart3.Series("spektrum").Points.AddXY(600, a_x)
        Chart3.Series("spektrum").Points.AddXY(610, a_y)
        Chart3.Series("spektrum").Points.AddXY(620, a_z)
        Chart3.Series("spektrum").Points.AddXY(630, a_aa)
        Chart3.Series("spektrum").Points.AddXY(640, a_ab)
        Chart3.Series("spektrum").Points.AddXY(650, a_ac)
        Chart3.Series("spektrum").Points.AddXY(660, 0)

        ' Fixed limits stop the chart from rescaling on its own. A Y top of amax + 10 leaves
        ' headroom above the tallest point.
        Chart3.ChartAreas("ChartArea1").AxisX.Minimum = 390
        Chart3.ChartAreas("ChartArea1").AxisX.Maximum = 660
        Chart3.ChartAreas("ChartArea1").AxisY.Minimum = 0
        Chart3.ChartAreas("ChartArea1").AxisY.Maximum = amax + 10

    End Sub

    ''' <summary>
    ''' Repeats the VTrackBar5 computation unchanged and differs only in updating Label37. Any
    ''' change to a formula, an x position or an axis limit has to be made in all three copies, or
    ''' the curve will depend on which slider moved last.
    ''' </summary>
    Private Sub VTrackBar10_ValueChanged(sender As Object, e As EventArgs) Handles VTrackBar10.ValueChanged

        Label37.Text = VTrackBar10.Value
        Label37.Update()


        Dim amax As Integer = 0

        Dim a, a_e, a_f, a_g, a_h, a_i, a_j, a_k, a_l As Integer
        Dim a_m, a_n, a_o, a_p, a_q, a_r, a_s, a_t, a_u As Integer
        Dim a_v, a_w, a_x, a_y, a_z, a_aa, a_ab, a_ac As Integer

        a = VTrackBar5.Value / 80
        a_e = VTrackBar5.Value / 20 + VTrackBar2.Value / 20
        a_f = VTrackBar5.Value / 3 + VTrackBar2.Value / 10
        a_g = VTrackBar5.Value / 20 + VTrackBar8.Value / 50 + VTrackBar2.Value / 5
        a_h = VTrackBar5.Value / 80 + VTrackBar8.Value / 20 + VTrackBar7.Value / 50 + VTrackBar2.Value / 2
        a_i = VTrackBar5.Value * 0 + VTrackBar8.Value + VTrackBar7.Value / 20 + VTrackBar10.Value / 200 + VTrackBar2.Value
        a_j = VTrackBar5.Value * 0 + VTrackBar8.Value / 20 + VTrackBar7.Value + VTrackBar10.Value / 80 + VTrackBar2.Value / 2
        ' VTrackBar10 enters mostly through the /2 at 475. With VTrackBar10 = 100 and the others
        ' at 0: a_k = 50, a_l = 1.67 → 2, a_j = 1.25 → 1, a_i = 0.5 → 0, a_m = 0.5 → 0 and a_n =
        ' 0.25 → 0, so the axis top is 60.
        a_k = VTrackBar5.Value * 0 + VTrackBar8.Value / 50 + VTrackBar7.Value / 20 + VTrackBar10.Value / 2 + VTrackBar2.Value / 2.8
        a_l = VTrackBar5.Value * 0 + VTrackBar7.Value / 50 + VTrackBar10.Value / 60 + VTrackBar2.Value / 3
        a_m = VTrackBar5.Value * 0 + VTrackBar10.Value / 200 + VTrackBar2.Value / 4
        a_n = VTrackBar5.Value * 0 + VTrackBar4.Value / 200 + VTrackBar10.Value / 400 + VTrackBar2.Value / 5
        a_o = VTrackBar5.Value * 0 + VTrackBar4.Value / 100 + VTrackBar2.Value / 4
        a_p = VTrackBar5.Value * 0 + VTrackBar4.Value / 20 + VTrackBar2.Value / 3
        a_q = VTrackBar5.Value * 0 + VTrackBar4.Value / 1.7 + VTrackBar2.Value / 2.7
        a_r = VTrackBar5.Value * 0 + VTrackBar4.Value / 20 + VTrackBar2.Value / 2.4
        a_s = VTrackBar5.Value * 0 + VTrackBar4.Value / 100 + VTrackBar2.Value / 2
        a_t = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.9
        a_u = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.8
        a_v = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.75
        a_w = VTrackBar5.Value * 0 + VTrackBar9.Value / 100 + VTrackBar2.Value / 1.8
        a_x = VTrackBar5.Value * 0 + VTrackBar9.Value / 40 + VTrackBar2.Value / 1.9
        a_y = VTrackBar5.Value * 0 + VTrackBar9.Value / 2.4 + VTrackBar6.Value / 100 + VTrackBar2.Value / 2.2
        a_z = VTrackBar5.Value * 0 + VTrackBar9.Value / 40 + VTrackBar6.Value / 40 + VTrackBar2.Value / 2.9
        a_aa = VTrackBar5.Value * 0 + VTrackBar9.Value / 100 + VTrackBar6.Value / 2 + VTrackBar2.Value / 4
        a_ab = VTrackBar5.Value * 0 + VTrackBar6.Value / 40 + VTrackBar2.Value / 6
        a_ac = VTrackBar5.Value * 0 + VTrackBar6.Value / 100 + VTrackBar2.Value / 15

        ' Same running maximum as the VTrackBar5 handler, starting from 0.
        If amax < a Then
            amax = a
        End If
        If amax < a_e Then
            amax = a_e
        End If
        If amax < a_f Then
            amax = a_f
        End If
        If amax < a_g Then
            amax = a_g
        End If
        If amax < a_h Then
            amax = a_h
        End If
        If amax < a_i Then
            amax = a_i
        End If
        If amax < a_j Then
            amax = a_j
        End If
        If amax < a_k Then
            amax = a_k
        End If
        If amax < a_l Then
            amax = a_l
        End If
        If amax < a_m Then
            amax = a_m
        End If
        If amax < a_n Then
            amax = a_n
        End If
        If amax < a_o Then
            amax = a_o
        End If
        If amax < a_p Then
            amax = a_p
        End If
        If amax < a_q Then
            amax = a_q
        End If
        If amax < a_r Then
            amax = a_r
        End If
        If amax < a_s Then
            amax = a_s
        End If
        If amax < a_t Then
            amax = a_t
        End If
        If amax < a_u Then
            amax = a_u
        End If
        If amax < a_v Then
            amax = a_v
        End If
        If amax < a_w Then
            amax = a_w
        End If
        If amax < a_x Then
            amax = a_x
        End If
        If amax < a_y Then
            amax = a_y
        End If
        If amax < a_z Then
            amax = a_z
        End If
        If amax < a_aa Then
            amax = a_aa
        End If
        If amax < a_ab Then
            amax = a_ab
        End If
        If amax < a_ac Then
            amax = a_ac
        End If

        ' Clearing again keeps a single 28-point curve, whichever of the three handlers drew it
        ' last.
        Chart3.Series("spektrum").Points.Clear()
        Chart3.Series("spektrum").Points.AddXY(390, 0)
        Chart3.Series("spektrum").Points.AddXY(400, a)
        Chart3.Series("spektrum").Points.AddXY(410, a_e)
        Chart3.Series("spektrum").Points.AddXY(420, a_f)
        Chart3.Series("spektrum").Points.AddXY(430, a_g)
        Chart3.Series("spektrum").Points.AddXY(440, a_h)
        Chart3.Series("spektrum").Points.AddXY(450, a_i)
        Chart3.Series("spektrum").Points.AddXY(465, a_j)
        Chart3.Series("spektrum").Points.AddXY(475, a_k)
        Chart3.Series("spektrum").Points.AddXY(480, a_l)
        Chart3.Series("spektrum").Points.AddXY(490, a_m)
        Chart3.Series("spektrum").Points.AddXY(500, a_n)
        Chart3.Series("spektrum").Points.AddXY(510, a_o)
        Chart3.Series("spektrum").Points.AddXY(520, a_p)
        Chart3.Series("spektrum").Points.AddXY(530, a_q)
        Chart3.Series("spektrum").Points.AddXY(540, a_r)
        Chart3.Series("spektrum").Points.AddXY(550, a_s)
        Chart3.Series("spektrum").Points.AddXY(560, a_t)
        Chart3.Series("spektrum").Points.AddXY(570, a_u)
        Chart3.Series("spektrum").Points.AddXY(580, a_v)
        Chart3.Series("spektrum").Points.AddXY(590, a_w)
        Chart3.Series("spektrum").Points.AddXY(600, a_x)
        Chart3.Series("spektrum").Points.AddXY(610, a_y)
        Chart3.Series("spektrum").Points.AddXY(620, a_z)
        Chart3.Series("spektrum").Points.AddXY(630, a_aa)
        Chart3.Series("spektrum").Points.AddXY(640, a_ab)
        Chart3.Series("spektrum").Points.AddXY(650, a_ac)
        Chart3.Series("spektrum").Points.AddXY(660, 0)

        Chart3.ChartAreas("ChartArea1").AxisX.Minimum = 390
        Chart3.ChartAreas("ChartArea1").AxisX.Maximum = 660
        Chart3.ChartAreas("ChartArea1").AxisY.Minimum = 0
        ' With amax = 50 from the VTrackBar10-only case, the Y axis runs from 0 to 60.
        Chart3.ChartAreas("ChartArea1").AxisY.Maximum = amax + 10

    End Sub

    ''' <summary>
    ''' Third copy of the same computation, differing only in updating Label38.
    ''' </summary>
    Private Sub VTrackBar2_ValueChanged(sender As Object, e As EventArgs) Handles VTrackBar2.ValueChanged

        Label38.Text = VTrackBar2.Value
        Label38.Update()


        Dim amax As Integer = 0

        Dim a, a_e, a_f, a_g, a_h, a_i, a_j, a_k, a_l As Integer
        Dim a_m, a_n, a_o, a_p, a_q, a_r, a_s, a_t, a_u As Integer
        Dim a_v, a_w, a_x, a_y, a_z, a_aa, a_ab, a_ac As Integer

        ' VTrackBar2 weighs on every point except 400. With VTrackBar2 = 100 and the others at 0:
        ' a_i = 100, a_v = 57.14 → 57, a_u = 55.6 → 56, a_t = 52.6 → 53, a_h = a_j = 50 and a_f =
        ' 10. amax is 100, so the axis top is 110.
        a = VTrackBar5.Value / 80
        a_e = VTrackBar5.Value / 20 + VTrackBar2.Value / 20
        a_f = VTrackBar5.Value / 3 + VTrackBar2.Value / 10
        a_g = VTrackBar5.Value / 20 + VTrackBar8.Value / 50 + VTrackBar2.Value / 5
        a_h = VTrackBar5.Value / 80 + VTrackBar8.Value / 20 + VTrackBar7.Value / 50 + VTrackBar2.Value / 2
        a_i = VTrackBar5.Value * 0 + VTrackBar8.Value + VTrackBar7.Value / 20 + VTrackBar10.Value / 200 + VTrackBar2.Value
        a_j = VTrackBar5.Value * 0 + VTrackBar8.Value / 20 + VTrackBar7.Value + VTrackBar10.Value / 80 + VTrackBar2.Value / 2
        a_k = VTrackBar5.Value * 0 + VTrackBar8.Value / 50 + VTrackBar7.Value / 20 + VTrackBar10.Value / 2 + VTrackBar2.Value / 2.8
        a_l = VTrackBar5.Value * 0 + VTrackBar7.Value / 50 + VTrackBar10.Value / 60 + VTrackBar2.Value / 3
        a_m = VTrackBar5.Value * 0 + VTrackBar10.Value / 200 + VTrackBar2.Value / 4
        a_n = VTrackBar5.Value * 0 + VTrackBar4.Value / 200 + VTrackBar10.Value / 400 + VTrackBar2.Value / 5
        a_o = VTrackBar5.Value * 0 + VTrackBar4.Value / 100 + VTrackBar2.Value / 4
        a_p = VTrackBar5.Value * 0 + VTrackBar4.Value / 20 + VTrackBar2.Value / 3
        a_q = VTrackBar5.Value * 0 + VTrackBar4.Value / 1.7 + VTrackBar2.Value / 2.7
        a_r = VTrackBar5.Value * 0 + VTrackBar4.Value / 20 + VTrackBar2.Value / 2.4
        a_s = VTrackBar5.Value * 0 + VTrackBar4.Value / 100 + VTrackBar2.Value / 2
        ' a_t, a_u and a_v depend only on VTrackBar2, so with the other sliders at zero the points
        ' at 560–580 form a plateau a little above half of VTrackBar2.
        a_t = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.9
        a_u = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.8
        a_v = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.75
        a_w = VTrackBar5.Value * 0 + VTrackBar9.Value / 100 + VTrackBar2.Value / 1.8
        a_x = VTrackBar5.Value * 0 + VTrackBar9.Value / 40 + VTrackBar2.Value / 1.9
        a_y = VTrackBar5.Value * 0 + VTrackBar9.Value / 2.4 + VTrackBar6.Value / 100 + VTrackBar2.Value / 2.2
        a_z = VTrackBar5.Value * 0 + VTrackBar9.Value / 40 + VTrackBar6.Value / 40 + VTrackBar2.Value / 2.9
        a_aa = VTrackBar5.Value * 0 + VTrackBar9.Value / 100 + VTrackBar6.Value / 2 + VTrackBar2.Value / 4
        a_ab = VTrackBar5.Value * 0 + VTrackBar6.Value / 40 + VTrackBar2.Value / 6
        a_ac = VTrackBar5.Value * 0 + VTrackBar6.Value / 100 + VTrackBar2.Value / 15

        If amax < a Then
            amax = a
        End If
        If amax < a_e Then
            amax = a_e
        End If
        If amax < a_f Then
            amax = a_f
        End If
        If amax < a_g Then
            amax = a_g
        End If
        If amax < a_h Then
            amax = a_h
        End If
        If amax < a_i Then
            amax = a_i
        End If
        If amax < a_j Then
            amax = a_j
        End If
        If amax < a_k Then
            amax = a_k
        End If
        If amax < a_l Then
            amax = a_l
        End If
        If amax < a_m Then
            amax = a_m
        End If
        If amax < a_n Then
            amax = a_n
        End If
        If amax < a_o Then
            amax = a_o
        End If
        If amax < a_p Then
            amax = a_p
        End If
        If amax < a_q Then
            amax = a_q
        End If
        If amax < a_r Then
            amax = a_r
        End If
        If amax < a_s Then
            amax = a_s
        End If
        If amax < a_t Then
            amax = a_t
        End If
        If amax < a_u Then
            amax = a_u
        End If
        If amax < a_v Then
            amax = a_v
        End If
        If amax < a_w Then
            amax = a_w
        End If
        If amax < a_x Then
            amax = a_x
        End If
        If amax < a_y Then
            amax = a_y
        End If
        If amax < a_z Then
            amax = a_z
        End If
        If amax < a_aa Then
            amax = a_aa
        End If
        If amax < a_ab Then
            amax = a_ab
        End If
        If amax < a_ac Then
            amax = a_ac
        End If

        ' Same clear-and-rebuild as the other two handlers, so the point order and x positions
        ' must stay identical across all three.
        Chart3.Series("spektrum").Points.Clear()
        Chart3.Series("spektrum").Points.AddXY(390, 0)
        Chart3.Series("spektrum").Points.AddXY(400, a)
        Chart3.Series("spektrum").Points.AddXY(410, a_e)
        Chart3.Series("spektrum").Points.AddXY(420, a_f)
        Chart3.Series("spektrum").Points.AddXY(430, a_g)
        Chart3.Series("spektrum").Points.AddXY(440, a_h)
        Chart3.Series("spektrum").Points.AddXY(450, a_i)
        Chart3.Series("spektrum").Points.AddXY(465, a_j)
        Chart3.Series("spektrum").Points.AddXY(475, a_k)
        Chart3.Series("spektrum").Points.AddXY(480, a_l)
        Chart3.Series("spektrum").Points.AddXY(490, a_m)
        Chart3.Series("spektrum").Points.AddXY(500, a_n)
        Chart3.Series("spektrum").Points.AddXY(510, a_o)
        Chart3.Series("spektrum").Points.AddXY(520, a_p)
        Chart3.Series("spektrum").Points.AddXY(530, a_q)
        Chart3.Series("spektrum").Points.AddXY(540, a_r)
        Chart3.Series("spektrum").Points.AddXY(550, a_s)
        Chart3.Series("spektrum").Points.AddXY(560, a_t)
        Chart3.Series("spektrum").Points.AddXY(570, a_u)
        Chart3.Series("spektrum").Points.AddXY(580, a_v)
        Chart3.Series("spektrum").Points.AddXY(590, a_w)
        Chart3.Series("spektrum").Points.AddXY(600, a_x)
        Chart3.Series("spektrum").Points.AddXY(610, a_y)
        Chart3.Series("spektrum").Points.AddXY(620, a_z)
        Chart3.Series("spektrum").Points.AddXY(630, a_aa)
        Chart3.Series("spektrum").Points.AddXY(640, a_ab)
        Chart3.Series("spektrum").Points.AddXY(650, a_ac)
        Chart3.Series("spektrum").Points.AddXY(660, 0)

        Chart3.ChartAreas("ChartArea1").AxisX.Minimum = 390
        Chart3.ChartAreas("ChartArea1").AxisX.Maximum = 660
        Chart3.ChartAreas("ChartArea1").AxisY.Minimum = 0
        ' The Y minimum stays 0 in every copy, so the curve is always drawn from the baseline.
        Chart3.ChartAreas("ChartArea1").AxisY.Maximum = amax + 10

    End Sub

    ''' <summary>
    ''' Treats the slider as a switch. Any positive position sends 255 and zero sends 0, so
    ''' intermediate positions are never transmitted. The frame is "#2", then 914, then the value,
    ''' each ended by a carriage return, which is the same three-field layout Button44 uses with its
    ''' register numbers.
    ''' </summary>
    Private Sub VTrackBar7_ValueChanged(sender As Object, e As EventArgs) Handles VTrackBar7.ValueChanged

        ' When the port is closed, nothing is sent and Label40 keeps its old text, yet the chart
        ' is still redrawn below because VTrackBar7 feeds the points from 440 to 480.
        If SerialPort1.IsOpen Then

            If VTrackBar7.Value > 0 Then
                Label40.Text = "On"
                write("#2" & vbCr & "914" & vbCr & "255" & vbCr)
            Else
                Label40.Text = "Off"
                write("#2" & vbCr & "914" & vbCr & "0" & vbCr)

            End If
            ' Repaints the label at once so it matches the frame just sent.
            Label40.Update()

        End If
        ' The switch takes part in the spectrum, so the chart is redrawn as VTrackBar5 draws it.
        VTrackBar5_ValueChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Same switch logic as VTrackBar7, but with register 904 and Label43. Positive positions send
    ''' 255 and zero sends 0.
    ''' </summary>
    Private Sub VTrackBar8_ValueChanged(sender As Object, e As EventArgs) Handles VTrackBar8.ValueChanged

        If SerialPort1.IsOpen Then

            If VTrackBar8.Value > 0 Then
                Label43.Text = "On"
                write("#2" & vbCr & "904" & vbCr & "255" & vbCr)
            Else
                Label43.Text = "Off"
                write("#2" & vbCr & "904" & vbCr & "0" & vbCr)

            End If
            Label43.Update()

        End If
        ' Redraws the curve so the new VTrackBar8 value shows in the points from 430 to 475. The
        ' sender passed on is ignored by the called handler.
        VTrackBar5_ValueChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Lets the user pick a file and loads its content as RTF into RichTextBox1, where
    ''' Button44_Click later reads the plain text.
    ''' </summary>
    Private Sub Button45_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim datei As OpenFileDialog
        datei = New OpenFileDialog
        ' Clearing before the dialog means a cancelled or failed load leaves the box empty, so
        ' Button44_Click then finds no entries to send.
        RichTextBox1.Clear()

        ' The .pss pattern is listed first and is selected by default, and the second entry shows
        ' all files.
        datei.Filter = "DrasaRex Script [*.pss*]|*.pss|All Files [*.*]|*.*"
        ' With CheckFileExists set, the dialog refuses a typed name for a file that does not
        ' exist.
        datei.CheckFileExists = True
        datei.Title = "Open PAR scenario file"

        ' The dialog result is not checked. On cancel, FileName is empty, the open below throws,
        ' and the Catch logs it.
        datei.ShowDialog(Me)

        Try
            datei.OpenFile().Close()
            ' File.OpenText reads the file as UTF-8 text, and ReadToEnd passes the whole content
            ' to the Rtf property in one piece.
            Dim datfil As StreamReader = File.OpenText(datei.FileName)
            ' The file content must be RTF. Assigning plain text to Rtf throws, and that is
            ' logged like any other error here.
            RichTextBox1.Rtf = datfil.ReadToEnd
            datfil.Close()
        Catch ex As Exception
            ' Every exception writes the same "Cancelled." line, whether the cause was a cancel, a
            ' read error or content that is not RTF. The text is appended to RTB1, so earlier log
            ' lines stay.
            RTB1.Text = RTB1.Text & "Cancelled." & Chr(13)
        End Try

        ' Repaints the box at once so the loaded content, or the cleared box after a failure,
        ' shows without delay.
        RichTextBox1.Update()

    End Sub

    ''' <summary>
    ''' Sends each comma-separated entry of RichTextBox1 to its own even register through write and
    ''' advances VProgressBar1 as it goes.
    ''' </summary>
    Private Sub Button44_Click(sender As Object, e As EventArgs)

        Dim daten_form As String
        ' Text gives the plain text without RTF markup, so formatting loaded by Button45_Click is
        ' never sent.
        daten_form = RichTextBox1.Text
        Dim daten As String() = Split(daten_form, ",")

        'remove null datasets in string
        Dim j As Integer
        ' j holds the index of the last kept entry, and kept entries move forward in their
        ' original order. "10,,20," splits into "10", "", "20", "" and compacts to "10", "20" with
        ' j = 1. Entries are not trimmed, so " 20" or text with line breaks goes out as written,
        ' and only truly empty entries are dropped.
        j = -1
        For i As Integer = 0 To daten.Length - 1
            If daten(i) <> "" Then
                j = j + 1
                daten(j) = daten(i)
            End If
        Next
        ' Cuts the array to upper bound j. When nothing was kept, j stays -1, which gives a
        ' zero-length array, and the loop below does not run.
        ReDim Preserve daten(j)

        Dim off As Integer
        off = 0

        '-> Progress bar
        VProgressBar1.Maximum = daten.Length - 1
        VProgressBar1.Minimum = 0

        Dim m As Integer
        For m = 0 To daten.Length - 1 Step 1
            ' The bar shows the index of the entry about to be sent, so it reaches Maximum just
            ' before the last write.
            VProgressBar1.Value = m
            VProgressBar1.Update()
            Dim wert As String
            wert = daten(m)

            ' Entry m goes to register 32 + 2 × m, so the first value goes to 32, the second to 34
            ' and the sixth to 42.
            off = m * 2
            off = off + 32

            ' The address goes out as decimal text. For m = 1 and the entry "5", the frame is
            ' "#2", "34" and "5", each followed by a carriage return.
            write("#2" & vbCr & off & vbCr & wert & vbCr)
            ' The text is replaced, not appended, on each pass, so after the loop RTB1 shows only
            ' the last pair. The words and numbers run together, as in "Address42value7".
            RTB1.Text = "Address" & off & "value" & wert
            ' pause(200) runs after every write and before the next entry is taken, so the frames
            ' go out one per pass in array order.
            pause(200)
        Next
    End Sub

End Class
