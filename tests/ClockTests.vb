Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>
''' The clock's jobs, driven through Form1 and its menu as the program joins them. Each test
''' starts from the default settings with the tip already dismissed.
''' </summary>
Public Class ClockTests

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each one starts here from the stored
    ''' defaults; marking the tip as dismissed keeps Show from opening the modal tip in every test
    ''' but the one that clears the flag again.
    ''' </summary>
    Public Sub New()
        My.Settings.Reset()
        My.Settings.dismissedInitialBox = True
    End Sub

    <Fact>
    Public Sub StartTakesTheSavedPlaceAndMenuAndDrawsTheTimeCentred()
        ' These values are set before the form is built, so the asserts below show that the form
        ' reads them when it starts.
        My.Settings.windowPosition = New Point(40, 30)
        My.Settings.backgroundColor = Color.Navy
        My.Settings.foregroundColor = Color.Yellow
        Using form As New Form1()
            form.Show()
            Assert.Equal(New Point(40, 30), form.Location)
            Assert.Equal(My.Settings.windowSize, form.Size)
            Assert.Same(form.ContextMenu1, form.ContextMenu)
            ' Drawn clears the picture and waits for the timer to paint it again, so the pixels
            ' checked come from a fresh drawing with these colours.
            Dim image = Drawn(form)
            Assert.Equal(Color.Navy.ToArgb(), image.GetPixel(0, 0).ToArgb())
            Dim ink = InkColumns(image, Color.Yellow)
            Assert.NotEmpty(ink)
            ' The left margin is the first ink column and the right margin is the width minus one
            ' minus the last ink column; for a 585-wide image with ink from 100 to 480, the
            ' margins are 100 and 104 and the difference of -4 passes.
            Assert.InRange(ink.First() - (image.Width - 1 - ink.Last()), -8, 8)
            ' Waits, with no deadline, until the timer swaps in a new bitmap; the old bitmap must
            ' then be disposed, and a disposed Bitmap throws ArgumentException when Width is read.
            Do While form.PictureBox1.Image Is image
                Application.DoEvents()
            Loop
            Assert.Throws(Of ArgumentException)(Function() image.Width)
        End Using
    End Sub

    <Fact>
    Public Sub TipShowsOnTheFirstStartOnly()
        My.Settings.dismissedInitialBox = False
        ' The answer is created first so its timer is already polling when Show opens the modal
        ' tip, which would otherwise block the test.
        Using answer As New DialogAnswer(DialogResult.OK), form As New Form1()
            form.Show()
            Assert.Equal({"Tipp"}, answer.Seen)
            Assert.True(My.Settings.dismissedInitialBox)
        End Using
        ' The flag saved by the first start now stays true, so no modal dialog appears and the
        ' answer's timer polls without seeing anything.
        Using answer As New DialogAnswer(DialogResult.OK), form As New Form1()
            form.Show()
            Assert.Empty(answer.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub ColourDialogsSetTheColourOnOkAndKeepItOnCancel()
        Using form As New Form1()
            form.Show()
            Using New DialogAnswer(DialogResult.OK, Sub(dialog) form.ColorDialog1.Color = Color.Red)
                form.MenuItem1.PerformClick()
            End Using
            Assert.Equal(Color.Red, My.Settings.backgroundColor)
            ' Cancel must leave the foreground at the default it had after the reset, even though
            ' the dialog's colour was changed to red.
            Using New DialogAnswer(DialogResult.Cancel, Sub(dialog) form.ColorDialog1.Color = Color.Red)
                form.MenuItem2.PerformClick()
            End Using
            Assert.Equal(Color.FromArgb(69, 69, 69), My.Settings.foregroundColor)
        End Using
    End Sub

    <Fact>
    Public Sub FontDialogStartsAtTheCurrentFontAndSetsTheChosenOne()
        Dim chosen As New Font(FontFamily.GenericSerif, 20)
        Dim shown As Font = Nothing
        Using form As New Form1()
            form.Show()
            ' The font is read while the dialog is open, so it shows what the form handed the
            ' dialog before the user picks a new one.
            Using New DialogAnswer(DialogResult.OK, Sub(dialog)
                                                        shown = form.FontDialog1.Font
                                                        form.FontDialog1.Font = chosen
                                                    End Sub)
                form.MenuItem3.PerformClick()
            End Using
        End Using
        Assert.Equal(48, shown.Size)
        Assert.Equal(chosen, My.Settings.setFont)
    End Sub

    <Fact>
    Public Sub SecondsToggleTheSettingTheCheckMarkAndTheDrawnTime()
        Using form As New Form1()
            form.Show()
            ' Showing seconds widens the text, so more columns hold ink once the time is drawn
            ' again.
            Dim withoutSeconds = InkColumns(Drawn(form), My.Settings.foregroundColor).Count
            form.MenuItem8.PerformClick()
            Assert.True(My.Settings.showSeconds)
            Assert.True(form.MenuItem8.Checked)
            Assert.True(InkColumns(Drawn(form), My.Settings.foregroundColor).Count > withoutSeconds)
            form.MenuItem8.PerformClick()
            Assert.False(My.Settings.showSeconds)
            Assert.False(form.MenuItem8.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ResetAnsweredNoChangesNothingAndResetBringsBackTheDefaults()
        My.Settings.showSeconds = True
        My.Settings.backgroundColor = Color.Black
        ' Answering No to the prompt must leave every setting as it was; the reset after the Using
        ' block then checks the stored defaults directly.
        Using form As New Form1(), answer As New DialogAnswer(DialogResult.No)
            form.Show()
            form.MenuItem7.PerformClick()
            Assert.Equal({"Hinweis"}, answer.Seen)
        End Using
        Assert.True(My.Settings.showSeconds)
        My.Settings.Reset()
        Assert.False(My.Settings.showSeconds)
        Assert.Equal(Color.White, My.Settings.backgroundColor)
        Assert.Equal(New Size(585, 290), My.Settings.windowSize)
    End Sub

    <Fact>
    Public Sub AboutDialogOpensAndItsLinkLabelAnswersTheCursorItself()
        Dim answered As Message
        Dim moved = False
        Using form As New Form1()
            form.Show()
            Using New DialogAnswer(DialogResult.OK, Sub(dialog)
                                                        Dim label = CType(dialog, about).FixedLinkLabel1
                                                        AddHandler label.MouseMove, Sub() moved = True
                                                        ' Send presets Result to 1, so a zero here shows
                                                        ' that the label's own WndProc wrote the answer; the
                                                        ' second message must still raise MouseMove.
                                                        answered = Send(label, &H20)
                                                        Send(label, &H200)
                                                        CType(dialog, about).Button1.PerformClick()
                                                    End Sub)
                form.MenuItem10.PerformClick()
            End Using
        End Using
        Assert.Equal(IntPtr.Zero, answered.Result)
        Assert.True(moved)
    End Sub

    <Fact>
    Public Sub LeavingClosesTheClockAndTheSettingsAreSavedAtShutdown()
        ' Saving first puts the reset defaults into storage, so the values after Reload can only
        ' have come from the shutdown save.
        My.Settings.Save()
        Using form As New Form1()
            form.Show()
            form.MenuItem8.PerformClick()
            form.Location = New Point(70, 80)
            Assert.Equal(New Point(70, 80), My.Settings.windowPosition)
            form.MenuItem5.PerformClick()
            Assert.False(form.Visible)
        End Using
        ' OnShutdown is protected, so reflection calls it on My.Application as the program would
        ' on exit; Reload then drops the in-memory values and reads the stored ones back.
        GetType(WindowsFormsApplicationBase).GetMethod("OnShutdown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(My.Application, Nothing)
        My.Settings.Reload()
        Assert.True(My.Settings.showSeconds)
        Assert.Equal(New Point(70, 80), My.Settings.windowPosition)
    End Sub

    ''' <summary>Lets the form's timer run until it has drawn the time anew.</summary>
    Private Shared Function Drawn(form As Form1) As Bitmap
        ' Clearing the image makes Nothing the sign that the timer has not drawn yet; after five
        ' seconds the loop gives up and the NotNull check fails.
        form.PictureBox1.Image = Nothing
        Dim deadline = Date.Now.AddSeconds(5)
        Do While form.PictureBox1.Image Is Nothing AndAlso Date.Now < deadline
            Application.DoEvents()
        Loop
        Assert.NotNull(form.PictureBox1.Image)
        Return CType(form.PictureBox1.Image, Bitmap)
    End Function

    ''' <summary>The columns of the image that hold a pixel of exactly this colour.</summary>
    Private Shared Function InkColumns(image As Bitmap, colour As Color) As List(Of Integer)
        Dim columns As New List(Of Integer)
        ' Exit For leaves only the inner loop, so each column is added at most once and the list
        ' stays ascending. Comparing ToArgb matches a named and an unnamed colour with the same
        ' value, which Color equality would not.
        For x = 0 To image.Width - 1
            For y = 0 To image.Height - 1
                If image.GetPixel(x, y).ToArgb() = colour.ToArgb() Then
                    columns.Add(x)
                    Exit For
                End If
            Next
        Next
        Return columns
    End Function

    Private Shared Function Send(control As Control, msg As Integer) As Message
        ' WndProc takes the Message ByRef; Invoke writes the changed copy back into args(0), which
        ' is why the result is read from the array and not from m.
        Dim m = Message.Create(control.Handle, msg, IntPtr.Zero, IntPtr.Zero)
        m.Result = New IntPtr(1)
        Dim args() As Object = {m}
        GetType(FixedLinkLabel).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, args)
        Return CType(args(0), Message)
    End Function

    ''' <summary>
    ''' Answers the next modal dialog with the given result, after running change on it; Seen
    ''' lists the titles of the dialogs answered.
    ''' </summary>
    Private NotInheritable Class DialogAnswer
        Implements IDisposable

        ''' <summary>
        ''' Titles are added in the order the dialogs are answered, and Stop allows only one per
        ''' instance.
        ''' </summary>
        Public ReadOnly Seen As New List(Of String)
        Private ReadOnly timer As New Timer With {.Interval = 20}

        Public Sub New(result As DialogResult, Optional change As Action(Of Form) = Nothing)
            AddHandler timer.Tick, Sub()
                                       ' The handler takes the last open modal form as the dialog
                                       ' and returns quietly until one appears.
                                       Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
                                       If dialog Is Nothing Then Return
                                       timer.Stop()
                                       Seen.Add(dialog.Text)
                                       change?.Invoke(dialog)
                                       ' Setting DialogResult on a form shown modally closes it
                                       ' and ends its ShowDialog call.
                                       dialog.DialogResult = result
                                   End Sub
            timer.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Disposing stops the timer, so an instance left over from one block cannot answer a
            ' dialog opened later.
            timer.Dispose()
        End Sub
    End Class
End Class
