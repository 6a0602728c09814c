''' <summary>Shows Form1 on a thread of its own, fills and clicks it as a user would, and reads PictureBox1 off the screen.</summary>
Public Class Form1Tests
    ''' <summary>
    ''' Mono sends the work of every WindowsFormsSynchronizationContext to the first thread that made one, so
    ''' each test thread runs the form's awaits itself in Pump; what is left when the thread ends is dropped.
    ''' </summary>
    Private NotInheritable Class ThreadContext
        Inherits Threading.SynchronizationContext
        Public ReadOnly Posted As New Concurrent.ConcurrentQueue(Of Action)
        Public Overrides Sub Post(callback As Threading.SendOrPostCallback, state As Object)
            Posted.Enqueue(Sub() callback(state))
        End Sub
    End Class

    Private Shared Sub OnOwnThread(test As Action(Of Form1))
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim thread As New Threading.Thread(
            Sub()
                WindowsFormsSynchronizationContext.AutoInstall = False
                Threading.SynchronizationContext.SetSynchronizationContext(New ThreadContext)
                Try
                    Using form As New Form1
                        form.Show()
                        Pump(300)
                        test(form)
                        form.Close()
                    End Using
                Catch ex As Exception
                    failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                End Try
            End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Private Shared Sub Pump(milliseconds As Integer)
        Dim context = DirectCast(Threading.SynchronizationContext.Current, ThreadContext)
        Dim posted As Action = Nothing
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Do While context.Posted.TryDequeue(posted)
                posted()
            Loop
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Shared Sub Fill(form As Form1, lineType As String)
        form.Controls("Depth").Text = "10"
        For k = 1 To 5
            form.Controls("Wheight" & k).Text = "3"
        Next
        form.Controls("Wtype").Text = lineType
    End Sub

    Private Shared Sub Click(form As Form1, name As String)
        DirectCast(form.Controls(name), Button).PerformClick()
        Pump(200)
    End Sub

    ''' <summary>The animation clock of Form1, in seconds.</summary>
    Private Shared Function Time(form As Form1) As Double
        Return CDbl(GetType(Form1).GetField("time", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form))
    End Function

    ''' <summary>The places of the blue pixels on PictureBox1 as the screen shows it.</summary>
    Private Shared Function BluePixels(form As Form1) As List(Of Integer)
        Dim box = form.Controls("PictureBox1")
        Dim blue As New List(Of Integer)
        Using shot As New Bitmap(box.Width, box.Height)
            Using g = Graphics.FromImage(shot)
                g.CopyFromScreen(box.PointToScreen(Point.Empty), Point.Empty, box.Size)
            End Using
            For y = 0 To shot.Height - 1
                For x = 0 To shot.Width - 1
                    Dim c = shot.GetPixel(x, y)
                    If c.B > 200 AndAlso c.R < 100 AndAlso c.G < 100 Then blue.Add(y * shot.Width + x)
                Next
            Next
        End Using
        Return blue
    End Function

    <Fact>
    Public Sub Button2DrawsAndAnimatesTheMeshOfEachLineType()
        Dim counts As New Dictionary(Of String, Integer)
        For Each lineType In {"1", "2", "3"}
            OnOwnThread(
                Sub(form)
                    Assert.Empty(BluePixels(form))
                    Fill(form, lineType)
                    Click(form, "Button2")
                    Dim first = BluePixels(form)
                    counts(lineType) = first.Count
                    Pump(1200)
                    Assert.False(first.SequenceEqual(BluePixels(form)), "the frame did not move")
                End Sub)
        Next
        Assert.InRange(counts("1"), 5000, Integer.MaxValue)
        Assert.InRange(counts("2"), 5000, Integer.MaxValue)
        Assert.InRange(counts("3"), Math.Max(counts("1"), counts("2")) + 1, Integer.MaxValue)
        ' At a horizontal angle of 135 degrees part of the grid projects left of the box.
        OnOwnThread(
            Sub(form)
                Fill(form, "3")
                form.Controls("Thetaa").Text = "135"
                Click(form, "Button2")
                Assert.InRange(BluePixels(form).Count, 5000, Integer.MaxValue)
            End Sub)
    End Sub

    <Fact>
    Public Sub Button2RunsOneAnimationThatRestartsAndStopsWithTheForm()
        OnOwnThread(
            Sub(form)
                ' d=20, H1=0.1 and H2...H5=20: T1=44.30 s, so each frame moves time on by 5.54 s, and
                ' T2...T5=3.13 s, so the train restarts once time passes 2*T1+4*T2-1=100.13 s. The
                ' frames at 99.68 s and 105.22 s both lie more than 1 s from 101.13 s.
                Fill(form, "1")
                form.Controls("Depth").Text = "20"
                form.Controls("Wheight1").Text = "0.1"
                For k = 2 To 5
                    form.Controls("Wheight" & k).Text = "20"
                Next
                Click(form, "Button2")
                Click(form, "Button2")
                Pump(1200)
                Assert.InRange(Time(form), 5.0, 12.0)
                Dim last = Time(form)
                For wait = 1 To 200
                    Pump(100)
                    If Time(form) < last Then Exit For
                    last = Time(form)
                Next
                Assert.InRange(last, 99.0, 100.0)
                form.Close()
                last = Time(form)
                Pump(1200)
                Assert.Equal(last, Time(form))
            End Sub)
    End Sub

    <Fact>
    Public Sub Button1DrawsOneStillFrame()
        OnOwnThread(
            Sub(form)
                Fill(form, "1")
                Click(form, "Button1")
                Dim frame = BluePixels(form)
                Assert.InRange(frame.Count, 5000, Integer.MaxValue)
                Pump(1200)
                Assert.Equal(frame, BluePixels(form))
                ' It also stops a running animation, whose next frame would clear it.
                Click(form, "Button2")
                Click(form, "Button1")
                frame = BluePixels(form)
                Pump(1200)
                Assert.Equal(frame, BluePixels(form))
            End Sub)
        ' Looking straight down with x upwards, the grid fills the upper half of the box.
        OnOwnThread(
            Sub(form)
                Fill(form, "3")
                form.Controls("Thetaa").Text = "0"
                form.Controls("Phii").Text = "0"
                Click(form, "Button1")
                Dim box = form.Controls("PictureBox1")
                Dim rows = BluePixels(form).Select(Function(place) place \ box.Width).Distinct()
                Assert.InRange(rows.Count(), box.Height \ 2 - 2, box.Height \ 2 + 2)
            End Sub)
    End Sub

    <Fact>
    Public Sub Button6ClearsTheBoxAndResetsTheInputs()
        Dim names = {"Xdis", "Ydis", "Thetaa", "Phii", "Lee", "Lss", "Incident", "Wtype", "Depth", "Wheight1", "Wheight2", "Wheight3", "Wheight4", "Wheight5"}
        OnOwnThread(
            Sub(form)
                Click(form, "Button6")
                Fill(form, "3")
                Click(form, "Button1")
                Assert.NotEmpty(BluePixels(form))
                For Each name In names
                    form.Controls(name).Text = "7"
                Next
                Click(form, "Button6")
                Assert.Empty(BluePixels(form))
                Assert.Equal({"5", "5", "25", "20", "1200", "900", "0", "1", " ", " ", " ", " ", " ", " "},
                             names.Select(Function(name) form.Controls(name).Text))
                Fill(form, "1")
                Click(form, "Button2")
                Click(form, "Button6")
                Pump(1200)
                Assert.Empty(BluePixels(form))
            End Sub)
    End Sub
End Class
