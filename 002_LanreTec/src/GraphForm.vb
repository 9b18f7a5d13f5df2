Imports ICOLib

Partial Friend NotInheritable Class GraphForm
    ''' <summary>
    ''' Counts scroll steps from 1 to 30, and a vertical grid line is drawn at the right edge when
    ''' it reaches 30. DrawGraph places its columns at Width - Lines_Vert, so a rebuilt picture
    ''' keeps them where scrolling had moved them.
    ''' </summary>
    Private Lines_Vert As Integer = 1

    ''' <summary>
    ''' Data value of the lowest horizontal grid line: 0 normally, or -10 in expert mode so negative
    ''' PID terms get grid lines.
    ''' </summary>
    Private Pixel_Hor_Insert As Integer

    ''' <summary>
    ''' Data value mapped to the bottom edge of the picture; Pixel_Vert_Bot is the value mapped to
    ''' the top edge. Both are set only in DrawGraph.
    ''' </summary>
    Private Pixel_Vert_Top As Single
    Private Pixel_Vert_Bot As Single

    ''' <summary>
    ''' Legend colors restored when a trace is switched back on; each matches the pen used for that
    ''' trace.
    ''' </summary>
    Private ReadOnly Farbe_SetPoint As Color = Color.Pink
    Private ReadOnly Farbe_T1 As Color = Color.Orange
    Private ReadOnly Farbe_T2 As Color = Color.Red
    Private ReadOnly Farbe_P As Color = Color.Turquoise
    Private ReadOnly Farbe_I As Color = Color.Magenta
    Private ReadOnly Farbe_D As Color = Color.LightSteelBlue

    ''' <summary>
    ''' Visibility of each trace, flipped by clicking its label.
    ''' </summary>
    Private SetPoint As Boolean = True
    Private T1_Oven As Boolean = True
    Private T2_Heatsink As Boolean = True

    Private P As Boolean = True
    Private I As Boolean = True
    Private D As Boolean = True

    ''' <summary>
    ''' p_graph is the picture being drawn or shown. p_graph_old holds the previously shown one,
    ''' which PicGraph may still display while the new one is drawn, so it is disposed only at the
    ''' start of the following draw.
    ''' </summary>
    Private p_graph As Bitmap
    Private p_graph_old As Bitmap

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Adds one pixel column per call. The right-most column gets grid stubs, a vertical line every
    ''' 30th call, and one segment per visible trace from the second-newest to the newest sample.
    ''' The value labels are refreshed here too.
    ''' </summary>
    Friend Sub DrawScrollingTrace()

        Try
            If Me.WindowState = FormWindowState.Minimized Then Exit Sub
            ' Until DrawGraph has made a picture there is nothing to scroll.
            If PicGraph.Image Is Nothing Then DrawGraph(Nothing, Nothing)

            ' Frees the picture from two draws ago. The current one becomes the old one because
            ' PicGraph.Image still points at it and DrawImage reads it below.
            If Not IsNothing(p_graph_old) Then
                p_graph_old.Dispose()
                p_graph_old = Nothing
            End If
            p_graph_old = p_graph

            p_graph = New Bitmap(PicGraph.Width, PicGraph.Height)

            Dim graphic As Graphics = Graphics.FromImage(p_graph)
            ' Drawing at x = -1 drops the left-most column and leaves the right-most column empty
            ' for the new data.
            graphic.DrawImage(PicGraph.Image, -1, 0)

            'Zeilen
            graphic.ScaleTransform(1, PicGraph.Height / -(Pixel_Vert_Bot - Pixel_Vert_Top))
            ' With the scale above, a data value y lands on pixel row (Bot - y) * Height / (Bot -
            ' Top), so Bot is the top edge and Top the bottom. With Bot 62, Top -3 and a height of
            ' 130, each unit is 2 pixels and y = 0 lands on row 124.
            graphic.TranslateTransform(0, -Pixel_Vert_Bot)
            ' Every 10 units from Pixel_Hor_Insert up to Pixel_Vert_Bot, a one-pixel stub
            ' continues the horizontal grid line into the new column; the zero line is light blue.
            For v = Pixel_Hor_Insert To CInt(Pixel_Vert_Bot) Step 10
                If (v = 0) Then
                    graphic.DrawLine(Pens.LightBlue, PicGraph.Width - 1, v, PicGraph.Width, v)
                Else
                    graphic.DrawLine(Pens.Blue, PicGraph.Width - 1, v, PicGraph.Width, v)
                End If
            Next

            'Spalten
            If Lines_Vert = 30 Then
                ' The vertical line spans the full value range, from Bot down to Bot - (Bot - Top)
                ' = Top, in the new column.
                graphic.DrawLine(Pens.Blue, PicGraph.Width - 1, Pixel_Vert_Bot, PicGraph.Width - 1, Pixel_Vert_Bot - (Pixel_Vert_Bot - Pixel_Vert_Top))
                Lines_Vert = 1
            Else
                Lines_Vert = Lines_Vert + 1
            End If

            ' A segment needs two samples; with fewer, only the grid is extended and the labels
            ' keep their text.
            If ApplicationHost.GetCurrent().GetState().History.Count > 1 Then
                ' ElementAt counts from the start of the history, so the last two elements are the
                ' previous and the newest sample.
                Dim data_old As COData = ApplicationHost.GetCurrent().GetState().History.ElementAt(ApplicationHost.GetCurrent().GetState().History.Count - 2)
                Dim data_new As COData = ApplicationHost.GetCurrent().GetState().History.ElementAt(ApplicationHost.GetCurrent().GetState().History.Count - 1)

                'Data \w now_old
                If (data_old.Valid) Then

                    If (SetPoint) Then
                        graphic.DrawLine(Pens.Pink, PicGraph.Width - 2, CSng(data_old.Setpoint), PicGraph.Width - 1, CSng(data_new.Setpoint))
                    End If
                    Me.LbSetpoint.Text = StringResolver.ResolveString(1738897344) + Format(data_new.Setpoint, StringResolver.ResolveString(1738890181)) + StringResolver.ResolveString(1738898004)

                    If (T1_Oven) Then
                        graphic.DrawLine(Pens.Orange, PicGraph.Width - 2, CSng(data_old.T1_Oven), PicGraph.Width - 1, CSng(data_new.T1_Oven))
                    End If
                    Me.LbT1Oven.Text = StringResolver.ResolveString(1738890193) + Format(data_new.T1_Oven, StringResolver.ResolveString(1738890181)) + StringResolver.ResolveString(1738898004)

                    ' A heatsink value of -999 or below is treated as absent: no red segment is
                    ' drawn and the label is emptied.
                    If (data_new.T2_Heatsink > -999) Then
                        If (T2_Heatsink) Then
                            graphic.DrawLine(Pens.Red, PicGraph.Width - 2, CSng(data_old.T2_Heatsink), PicGraph.Width - 1, CSng(data_new.T2_Heatsink))
                        End If
                        Me.LbT2Heatsink.Text = StringResolver.ResolveString(1738890220) + Format(data_new.T2_Heatsink, StringResolver.ResolveString(1738890181)) + StringResolver.ResolveString(1738898004)
                    Else
                        Me.LbT2Heatsink.Text = String.Empty
                    End If

                    ' PID traces and labels need expert mode both in the application state and in
                    ' the settings; otherwise their labels are cleared.
                    If (ApplicationHost.GetCurrent().GetState().ExpertMode And SettingsAccess.GetSettings().ExpertMode) Then
                        If (P) Then
                            graphic.DrawLine(Pens.Turquoise, PicGraph.Width - 2, CSng(data_old.PID_P), PicGraph.Width - 1, CSng(data_new.PID_P))
                        End If
                        Me.LbP.Text = StringResolver.ResolveString(1738890227) + Format(data_new.PID_P, StringResolver.ResolveString(1738889737))

                        If (I) Then
                            graphic.DrawLine(Pens.Magenta, PicGraph.Width - 2, CSng(data_old.PID_I), PicGraph.Width - 1, CSng(data_new.PID_I))
                        End If
                        Me.LbI.Text = StringResolver.ResolveString(1738889734) + Format(data_new.PID_I, StringResolver.ResolveString(1738889737))

                        If (D) Then
                            graphic.DrawLine(Pens.LightSteelBlue, PicGraph.Width - 2, CSng(data_old.PID_D), PicGraph.Width - 1, CSng(data_new.PID_D))
                        End If
                        Me.LbD.Text = StringResolver.ResolveString(1738889756) + Format(data_new.PID_D, StringResolver.ResolveString(1738889737))
                    Else
                        Me.LbP.Text = String.Empty
                        Me.LbI.Text = String.Empty
                        Me.LbD.Text = String.Empty
                    End If
                End If

            End If

            ' Showing the new bitmap leaves the previous one referenced only by p_graph_old, to be
            ' freed on the next call.
            PicGraph.Image = p_graph

            graphic.Dispose()

        Catch ex As Exception
            ' The shown picture may be the one kept for disposal; it stays shown, so it is not
            ' disposed.
            p_graph_old = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the full picture: picks the value range, places the axis labels, draws the grid,
    ''' and replays the whole history as one-pixel segments ending at the right edge.
    ''' </summary>
    Friend Sub DrawGraph(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged

        Try

            If Me.WindowState = FormWindowState.Minimized Then Exit Sub

            ' Expert mode lowers the bottom of the range to -15 so negative PID values fit.
            If (ApplicationHost.GetCurrent().GetState().ExpertMode And SettingsAccess.GetSettings().ExpertMode) Then
                Pixel_Vert_Top = -15
                Pixel_Hor_Insert = -10
            Else
                Pixel_Vert_Top = -3
                Pixel_Hor_Insert = 0
            End If


            ' The top of the range rises from 62 to 92 when the current heatsink reading is above
            ' 52; without a current value it stays at 62.
            If ApplicationHost.GetCurrent().GetState().ActValue IsNot Nothing AndAlso ApplicationHost.GetCurrent().GetState().ActValue.T2_Heatsink > 52 Then
                Pixel_Vert_Bot = 92
            Else
                Pixel_Vert_Bot = 62
            End If

            If Not IsNothing(p_graph_old) Then
                p_graph_old.Dispose()
                p_graph_old = Nothing
            End If
            p_graph_old = p_graph

            p_graph = New Bitmap(PicGraph.Width, PicGraph.Height)

            Dim graphic As Graphics = Graphics.FromImage(p_graph)

            'Zeilen
            graphic.ScaleTransform(1, PicGraph.Height / -(Pixel_Vert_Bot - Pixel_Vert_Top))
            graphic.TranslateTransform(0, -Pixel_Vert_Bot)

            ' Each point is a label value on the y axis. Passing the points through the same
            ' transform gives each label's pixel row, in the order Lb0 to Lb8, then Lb1n to Lb5n.
            Dim points() As Point = New Point() {
            New Point(0, 0), New Point(0, 10), New Point(0, 20), New Point(0, 30), New Point(0, 40),
            New Point(0, 50), New Point(0, 60), New Point(0, 70), New Point(0, 80), New Point(0, -10),
            New Point(0, -20), New Point(0, -30), New Point(0, -40), New Point(0, -50)}
            graphic.Transform.TransformPoints(points)

            ' Moving up by half the label height centres the label on its grid line.
            points(0).Y -= CInt(Me.Lb0.Height / 2)
            Me.Lb0.Location = points(0)

            points(1).Y -= CInt(Me.Lb1.Height / 2)
            Me.Lb1.Text = 10
            Me.Lb1.Location = points(1)

            points(2).Y -= CInt(Me.Lb2.Height / 2)
            Me.Lb2.Text = 20
            Me.Lb2.Location = points(2)

            points(3).Y -= CInt(Me.Lb3.Height / 2)
            Me.Lb3.Text = 30
            Me.Lb3.Location = points(3)

            points(4).Y -= CInt(Me.Lb4.Height / 2)
            Me.Lb4.Text = 40
            Me.Lb4.Location = points(4)

            points(5).Y -= CInt(Me.Lb5.Height / 2)
            Me.Lb5.Text = 50
            Me.Lb5.Location = points(5)

            points(6).Y -= CInt(Me.Lb6.Height / 2)
            Me.Lb6.Text = 60
            Me.Lb6.Location = points(6)

            points(7).Y -= CInt(Me.Lb7.Height / 2)
            Me.Lb7.Text = 70
            Me.Lb7.Location = points(7)

            points(8).Y -= CInt(Me.Lb8.Height / 2)
            Me.Lb8.Text = 80
            Me.Lb8.Location = points(8)

            points(9).Y -= CInt(Me.Lb1n.Height / 2)
            Me.Lb1n.Text = -10
            Me.Lb1n.Location = points(9)
            ' Negative labels are shown only down to the lowest grid line, so with
            ' Pixel_Hor_Insert at -10 only Lb1n appears.
            Me.Lb1n.Visible = (Pixel_Hor_Insert <= -10)

            points(10).Y -= CInt(Me.Lb2n.Height / 2)
            Me.Lb2n.Text = -20
            Me.Lb2n.Location = points(10)
            Me.Lb2n.Visible = (Pixel_Hor_Insert <= -20)

            points(11).Y -= CInt(Me.Lb3n.Height / 2)
            Me.Lb3n.Text = -30
            Me.Lb3n.Location = points(11)
            Me.Lb3n.Visible = (Pixel_Hor_Insert <= -30)

            points(12).Y -= CInt(Me.Lb4n.Height / 2)
            Me.Lb4n.Text = -40
            Me.Lb4n.Location = points(12)
            Me.Lb4n.Visible = (Pixel_Hor_Insert <= -40)

            points(13).Y -= CInt(Me.Lb5n.Height / 2)
            Me.Lb5n.Text = -50
            Me.Lb5n.Location = points(13)
            Me.Lb5n.Visible = (Pixel_Hor_Insert <= -50)

            For v = Pixel_Hor_Insert To CInt(Pixel_Vert_Bot) Step 10
                If (v = 0) Then
                    graphic.DrawLine(Pens.LightBlue, 0, v, PicGraph.Width, v)
                Else
                    graphic.DrawLine(Pens.Blue, 0, v, PicGraph.Width, v)
                End If
            Next

            'Spalten
            For col = PicGraph.Width - Lines_Vert To 0 Step (-30)
                ' Columns start Lines_Vert pixels from the right edge and repeat every 30 pixels
                ' leftward, matching the lines DrawScrollingTrace has shifted so far.
                graphic.DrawLine(Pens.Blue, col, Pixel_Vert_Bot, col, Pixel_Vert_Top)
            Next

            Dim x As Integer
            If ApplicationHost.GetCurrent().GetState().History.Count > 1 Then
                ' x starts so that the last segment ends at Width - 1, as in DrawScrollingTrace.
                ' With a width of 300 and 5 samples, x runs from 294 to 298 and the last line
                ' reaches 299.
                x = PicGraph.Width - ApplicationHost.GetCurrent().GetState().History.Count - 1
                ' data_old starts as the value from Peek and then takes each sample in turn, so
                ' each segment joins a sample to the one before it.
                Dim data_old As COData = ApplicationHost.GetCurrent().GetState().History.Peek
                Dim n As COData
                For Each n In ApplicationHost.GetCurrent().GetState().History
                    'Data \w data_old
                    If (data_old.Valid) Then
                        If (SetPoint) Then
                            graphic.DrawLine(Pens.Pink, x, CSng(data_old.Setpoint), x + 1, CSng(n.Setpoint))
                        End If

                        If (T1_Oven) Then
                            graphic.DrawLine(Pens.Orange, x, CSng(data_old.T1_Oven), x + 1, CSng(n.T1_Oven))
                        End If

                        If (T2_Heatsink) Then
                            graphic.DrawLine(Pens.Red, x, CSng(data_old.T2_Heatsink), x + 1, CSng(n.T2_Heatsink))
                        End If

                        If (ApplicationHost.GetCurrent().GetState().ExpertMode And SettingsAccess.GetSettings().ExpertMode) Then
                            If (P) Then
                                graphic.DrawLine(Pens.Turquoise, x, CSng(data_old.PID_P), x + 1, CSng(n.PID_P))
                            End If

                            If (I) Then
                                graphic.DrawLine(Pens.Magenta, x, CSng(data_old.PID_I), x + 1, CSng(n.PID_I))
                            End If

                            If (D) Then
                                graphic.DrawLine(Pens.LightSteelBlue, x, CSng(data_old.PID_D), x + 1, CSng(n.PID_D))
                            End If

                        End If
                    End If

                    data_old = n
                    x = x + 1
                Next
            End If

            PicGraph.Image = p_graph

            graphic.Dispose()

        Catch ex As Exception
            p_graph_old = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Flips the trace flag and grays the label while the trace is hidden. It then rebuilds the
    ''' whole picture so the trace vanishes from, or returns to, the full history.
    ''' </summary>
    Private Sub LbSetpoint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbSetpoint.Click
        If (SetPoint) Then
            SetPoint = False
            LbSetpoint.ForeColor = Color.Gray
        Else
            SetPoint = True
            LbSetpoint.ForeColor = Farbe_SetPoint
        End If
        DrawGraph(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same toggle for the oven trace.
    ''' </summary>
    Private Sub LbT1Oven_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbT1Oven.Click
        If (T1_Oven) Then
            T1_Oven = False
            LbT1Oven.ForeColor = Color.Gray
        Else
            T1_Oven = True
            LbT1Oven.ForeColor = Farbe_T1
        End If
        DrawGraph(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same toggle for the heatsink trace, which DrawGraph draws without the -999 check used when
    ''' scrolling.
    ''' </summary>
    Private Sub LbT2Heatsink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbT2Heatsink.Click
        If (T2_Heatsink) Then
            T2_Heatsink = False
            LbT2Heatsink.ForeColor = Color.Gray
        Else
            T2_Heatsink = True
            LbT2Heatsink.ForeColor = Farbe_T2
        End If
        DrawGraph(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same toggle for the P trace; it only has an effect while expert mode is on.
    ''' </summary>
    Private Sub LbP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbP.Click
        If (P) Then
            P = False
            LbP.ForeColor = Color.Gray
        Else
            P = True
            LbP.ForeColor = Farbe_P
        End If
        DrawGraph(Nothing, Nothing)
    End Sub

    Private Sub LbI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbI.Click
        If (I) Then
            I = False
            LbI.ForeColor = Color.Gray
        Else
            I = True
            LbI.ForeColor = Farbe_I
        End If
        DrawGraph(Nothing, Nothing)
    End Sub

    Private Sub LbD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbD.Click
        If (D) Then
            D = False
            LbD.ForeColor = Color.Gray
        Else
            D = True
            LbD.ForeColor = Farbe_D
        End If
        DrawGraph(Nothing, Nothing)
    End Sub

End Class
