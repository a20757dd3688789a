Public Class Form03

    Private Sub Form03_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Data_print lays its drawing out on 640 x 400 pixels.
        P1WS = Picture1.Width / 640
        P1HS = Picture1.Height / 400
        Dim i As Short
        For i = 0 To FidMax
            Combo2.Items.Add("F-" & i + 1)
        Next i
        Combo1.SelectedIndex = 0
        Combo2.SelectedIndex = 0
    End Sub

    Private Sub Combo1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo1.SelectedIndexChanged
        ' Data_print: 0 bar charts, 2 to 5 tables, 6 to 8 waveforms, 9 phasors.
        pfdt = {0, 2, 3, 4, 5, 6, 7, 8, 9}(Combo1.SelectedIndex)
    End Sub

    Private Sub Combo2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo2.SelectedIndexChanged
        FedCh = Combo2.SelectedIndex
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Not fom03go Then Exit Sub
        Timer1.Enabled = False
        ' 三相2M and 三相3M derive their third phase in Main_Loop3M.
        If Q(2) = 2 Or Q(2) = 4 Then
            Main_Loop3M()
        Else
            Main_loop()
        End If
    End Sub

    ''' <summary>
    ''' As Form02's F2_Lin, in pixels scaled by P1WS and P1HS: "" a line to (x2, y2), "B" a box and
    ''' "BF" a filled box from (x1, y1) of width x2 and height y2.
    ''' </summary>
    Public Sub F3_Lin(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal Dr_S As Short, Optional ByVal col As Short = 0, Optional ByVal BF As String = "")
        Dim gra As System.Drawing.Graphics = AutoGraphics(Picture1)
        Dim c As System.Drawing.Color = System.Drawing.ColorTranslator.FromOle(QBColor(col))
        Dim P As New System.Drawing.Pen(c)
        P.DashStyle = Dr_S
        If BF = "" Then
            gra.DrawLine(P, x1 * P1WS, y1 * P1HS, x2 * P1WS, y2 * P1HS)
            Exit Sub
        End If
        Dim r As New System.Drawing.RectangleF(Math.Min(x1, x1 + x2) * P1WS, Math.Min(y1, y1 + y2) * P1HS, Math.Abs(x2) * P1WS, Math.Abs(y2) * P1HS)
        If BF = "BF" Then
            gra.FillRectangle(New System.Drawing.SolidBrush(c), r)
        Else
            gra.DrawRectangle(P, r.X, r.Y, r.Width, r.Height)
        End If
    End Sub

    Public Function AutoGraphics(ByVal picSource As PictureBox) As System.Drawing.Graphics
        If picSource.Image Is Nothing Then
            picSource.Image = New System.Drawing.Bitmap(picSource.ClientRectangle.Width, picSource.ClientRectangle.Height)
        End If
        Return System.Drawing.Graphics.FromImage(picSource.Image)
    End Function
End Class
