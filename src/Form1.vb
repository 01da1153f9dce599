''' <summary>
''' Shows a clock drawn with the user's saved colours, font and seconds preference, and a context
''' menu that changes them. Load restores the window size, position and seconds check mark from
''' My.Settings, and shows a one-time tip. Each timer tick renders the current time centred in a new
''' bitmap for the picture box. Because the settings are read again on every tick, menu changes show
''' up on the next tick. Window moves and resizes write their values back into the settings.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Load settings
        Me.Size = My.Settings.windowSize
        Me.Location = My.Settings.windowPosition
        ' The check mark starts from the stored flag, so MenuItem8_Click toggles from a matching
        ' state.
        MenuItem8.Checked = My.Settings.showSeconds

        Me.ContextMenu = ContextMenu1

        'Initial info popup
        If Not My.Settings.dismissedInitialBox Then
            MessageBox.Show("Du kannst alles mögliche einstellen, indem du einen Rechtsklick auf das Fenster machst!", "Tipp", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' The flag is set as soon as the box closes, so the tip appears only until it has been
            ' dismissed once.
            My.Settings.dismissedInitialBox = True
        End If

        'Final setting save
        My.Settings.backgroundColor = My.Settings.backgroundColor
        My.Settings.foregroundColor = My.Settings.foregroundColor
        My.Settings.windowPosition = My.Settings.windowPosition
        My.Settings.setFont = My.Settings.setFont
        My.Settings.windowSize = My.Settings.windowSize
        My.Settings.showSeconds = My.Settings.showSeconds
    End Sub

    Private Sub MenuItem5_Click(sender As Object, e As EventArgs) Handles MenuItem5.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim drawImage As Bitmap
        Try
            ' The bitmap matches the picture box, so the centring below uses the real drawing
            ' area.
            drawImage = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Catch ex As Exception 'In unlikely event of form being width 0 and causing an exception
            drawImage = New Bitmap(512, 512)
        End Try
        Dim gfx As Graphics = Graphics.FromImage(drawImage)
        With gfx
            .Clear(My.Settings.backgroundColor)
            Dim timeNow As String = DateTime.Now.ToShortTimeString()
            If My.Settings.showSeconds Then
                timeNow = DateTime.Now.ToLongTimeString() 'Seconds set from settings
            End If
            Dim size = .MeasureString(timeNow, My.Settings.setFont)
            ' Centre offsets, for example: a 200x100 box with text measuring 80x20 gives X 60 and
            ' Y 40.
            Dim centerX As Double = drawImage.Width / 2 - size.Width / 2
            Dim centerY As Double = drawImage.Height / 2 - size.Height / 2
            .TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
            Dim brush As New SolidBrush(My.Settings.foregroundColor)
            .DrawString(timeNow, My.Settings.setFont, brush, New PointF(centerX, centerY))
            brush.Dispose()
        End With
        gfx.Dispose()
        ' The previous image is disposed only after the new one is assigned, so the box never
        ' shows a disposed bitmap. The null check covers the first tick.
        Dim oldImage As Image = PictureBox1.Image
        PictureBox1.Image = drawImage
        oldImage?.Dispose()
    End Sub

    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        ColorDialog1.Color = My.Settings.backgroundColor
        If ColorDialog1.ShowDialog = DialogResult.OK Then
            My.Settings.backgroundColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        ColorDialog1.Color = My.Settings.foregroundColor
        If ColorDialog1.ShowDialog = DialogResult.OK Then
            My.Settings.foregroundColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub MenuItem7_Click(sender As Object, e As EventArgs) Handles MenuItem7.Click
        ' Button2 makes No the default answer.
        If MessageBox.Show("Möchtest du alle Einstellungen zurücksetzen? (Die Anwendung wird neugestartet)", "Hinweis", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            My.Settings.Reset()
            ' This is set after Reset so that the restarted application skips the first-run tip.
            My.Settings.dismissedInitialBox = True
            Application.Restart()
        End If
    End Sub

    Private Sub Form1_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        ' Size is saved only when a resize finishes, while position is saved on every
        ' LocationChanged event below.
        My.Settings.windowSize = Me.Size
    End Sub

    Private Sub MenuItem3_Click(sender As Object, e As EventArgs) Handles MenuItem3.Click
        FontDialog1.Font = My.Settings.setFont
        If FontDialog1.ShowDialog = DialogResult.OK Then
            My.Settings.setFont = FontDialog1.Font
        End If
    End Sub

    Private Sub Form1_LocationChanged(sender As Object, e As EventArgs) Handles MyBase.LocationChanged
        My.Settings.windowPosition = Me.Location
    End Sub

    Private Sub MenuItem8_Click(sender As Object, e As EventArgs) Handles MenuItem8.Click
        ' The stored flag and the check mark change together, and the next tick chooses the long
        ' or short time format.
        If My.Settings.showSeconds Then
            My.Settings.showSeconds = False
            MenuItem8.Checked = False
        Else
            My.Settings.showSeconds = True
            MenuItem8.Checked = True
        End If
    End Sub

    Private Sub MenuItem10_Click(sender As Object, e As EventArgs) Handles MenuItem10.Click
        about.ShowDialog()
    End Sub
End Class
