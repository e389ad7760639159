Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The jobs of frmMain, driven as a user would: text in the boxes, the mode's radio button, then
''' 計算.
''' </summary>
Public Class FormTests

    ''' <summary>
    ''' DoEvents handles the messages queued by Show before a test sets or reads any control; each
    ''' caller wraps the form in Using so it is disposed afterwards.
    ''' </summary>
    Private Shared Function OpenForm() As frmMain
        Dim f As New frmMain
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Clicks 計算, closes the MsgBox it shows and returns that box's text, or "" when none opened.
    ''' </summary>
    Private Shared Function Calc(f As frmMain) As String
        Dim text As String = ""
        ' A Tick handler needs a Windows Forms timer, whose ticks run on the UI thread; they still
        ' fire while the modal MsgBox pumps messages, so the box can be closed from inside the
        ' click.
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick,
            Sub()
                ' ToList copies the matches first, because closing a box changes
                ' Application.OpenForms while it is being walked.
                For Each box In Application.OpenForms.Cast(Of Form).Where(Function(o) o.GetType().Name = "MessageBoxForm").ToList()
                    ' Mono keeps the message in this field; the box draws it itself.
                    text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    box.Close()
                Next
            End Sub
        ' The timer must be running before the click, since PerformClick does not return until any
        ' MsgBox it opens has been closed.
        closer.Start()
        ' A click on 計算 takes the focus, as the mouse would.
        f.ActiveControl = f.btnCalc
        f.btnCalc.PerformClick()
        ' Disposing stops the timer, so it cannot close a box opened by a later call.
        closer.Dispose()
        Return text
    End Function

    Private Shared Sub PressEnter(box As TextBox)
        ' OnKeyDown is protected, so reflection calls it to raise KeyDown as a real Enter press
        ' would.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Enter)})
    End Sub

    <Fact>
    Public Sub StartOpensScallopModeAndQuitEndsTheProgram()
        ' Running MyApplication starts the program the way a user launch does, with its own
        ' startup form; Run blocks until that form closes.
        Dim app As New Global.CalcPitch.My.MyApplication
        Dim seen As frmMain = Nothing, active As Control = Nothing, quitClosed As Boolean
        ' The tick runs inside Run's message loop; stopping it first keeps the handler to a single
        ' pass.
        Dim quit As New Timer With {.Interval = 100}
        AddHandler quit.Tick,
            Sub()
                quit.Stop()
                seen = CType(Application.OpenForms(0), frmMain)
                active = seen.ActiveControl
                seen.btnQuit.PerformClick()
                ' IsDisposed is read at once after the click, so it shows whether 終了 closed the
                ' form there and then.
                quitClosed = seen.IsDisposed
                ' Should 終了 fail, this ends the run so that the test fails instead of hanging.
                If Not quitClosed Then seen.Close()
            End Sub
        quit.Start()
        app.Run(New String() {})
        quit.Dispose()

        ' These asserts run after Run has returned and read the form and focused control saved by
        ' the tick.
        Assert.Equal("ピッチ計算", seen.Text)
        Assert.True(seen.rbXY.Checked)
        Assert.True(seen.PnPitch.Visible)
        Assert.False(seen.PnTooth.Visible)
        Assert.Same(seen.xRadius, active)
        Assert.True(quitClosed)
    End Sub

    <Fact>
    Public Sub ScallopGivesXYPitch()
        Using f = OpenForm()
            f.xRadius.Text = "5"
            f.xScalop.Text = "0.01"
            ' An empty string means no MsgBox came up, so the inputs were accepted.
            Assert.Equal("", Calc(f))
            ' 0.632 agrees with 2·√(2·5·0.01 − 0.01²) ≈ 0.6321, rounded to three places.
            Assert.Equal("0.632", f.xXY.Text)
        End Using
    End Sub

    <Fact>
    Public Sub XYPitchGivesScallop()
        Using f = OpenForm()
            f.rbScalop.PerformClick()
            f.xRadius.Text = "5"
            f.xXY.Text = "1"
            Assert.Equal("", Calc(f))
            ' 0.025 agrees with 5 − √(5² − 0.5²) ≈ 0.02506.
            Assert.Equal("0.025", f.xScalop.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TableFeedGivesFeedPerEdge()
        Using f = OpenForm()
            f.rbTooth.PerformClick()
            f.xSpin.Text = "1000"
            f.xToothNumber.Text = "2"
            f.xTableFeed.Text = "400"
            Assert.Equal("", Calc(f))
            ' 400 / (1000 × 2) = 0.2, written with three decimals.
            Assert.Equal("0.200", f.xCutterPitch.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FeedPerEdgeGivesTableFeed()
        Using f = OpenForm()
            f.rbFeed.PerformClick()
            f.xSpin.Text = "1000"
            f.xToothNumber.Text = "2"
            f.xCutterPitch.Text = "0.1"
            Assert.Equal("", Calc(f))
            ' 1000 × 2 × 0.1 = 200, compared as a number so that only the value is checked, not
            ' its text form.
            Assert.Equal(200D, CDec(f.xTableFeed.Text))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAModeShowsItsPanelAndClearsTheResults()
        Using f = OpenForm()
            f.xRadius.Text = "5"
            f.xScalop.Text = "0.01"
            ' This fills xXY, so the mode switch below has a result to clear.
            Calc(f)

            f.rbScalop.PerformClick()
            Assert.True(f.xXY.Enabled)
            Assert.False(f.xScalop.Enabled)
            ' In this mode xScalop becomes the result box, so it is disabled and emptied.
            Assert.Equal("", f.xScalop.Text)
            Assert.Same(f.xRadius, f.ActiveControl)

            f.rbTooth.PerformClick()
            Assert.True(f.PnTooth.Visible)
            Assert.False(f.PnPitch.Visible)
            Assert.True(f.xTableFeed.Enabled)
            Assert.False(f.xCutterPitch.Enabled)
            Assert.Same(f.xSpin, f.ActiveControl)

            f.rbFeed.PerformClick()
            Assert.True(f.xCutterPitch.Enabled)
            Assert.False(f.xTableFeed.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' The shared inputs come first, then the mode's own; each failure names its box, focuses it and
    ''' writes no result.
    ''' </summary>
    <Fact>
    Public Sub PitchInputsAreCheckedInOrder()
        Using f = OpenForm()
            Assert.Equal("工具半径を入力して下さい", Calc(f))
            ' "abc" is not empty, so it passes the first check but reads as zero and fails the
            ' second.
            f.xRadius.Text = "abc"
            Assert.Equal("工具半径は0より大きな値を入力して下さい", Calc(f))
            Assert.Same(f.xRadius, f.ActiveControl)

            ' Val reads the leading number, so a unit after it passes.
            f.xRadius.Text = "5mm"
            Assert.Equal("スキャロップを入力して下さい", Calc(f))
            f.xScalop.Text = "-0.01"
            Assert.Equal("スキャロップは0より大きな値を入力して下さい", Calc(f))
            Assert.Same(f.xScalop, f.ActiveControl)
            ' A failed check leaves the result box as it was.
            Assert.Equal("", f.xXY.Text)

            ' In this mode the scallop box is no longer needed, so after the radius the XY pitch
            ' is the next input required.
            f.rbScalop.PerformClick()
            f.xRadius.Text = "5"
            Assert.Equal("XYピッチを入力して下さい", Calc(f))
            Assert.Same(f.xXY, f.ActiveControl)
        End Using
    End Sub

    <Fact>
    Public Sub FeedInputsAreCheckedInOrder()
        Using f = OpenForm()
            f.rbTooth.PerformClick()
            Assert.Equal("主軸回転速度を入力して下さい", Calc(f))
            ' "0" is not empty, so it reaches the greater-than-zero check.
            f.xSpin.Text = "0"
            Assert.Equal("主軸回転速度は0より大きな値を入力して下さい", Calc(f))
            f.xSpin.Text = "1000"
            Assert.Equal("刃数を入力して下さい", Calc(f))
            f.xToothNumber.Text = "-2"
            Assert.Equal("刃数は0より大きな値を入力して下さい", Calc(f))
            Assert.Same(f.xToothNumber, f.ActiveControl)
            f.xToothNumber.Text = "2"
            Assert.Equal("送り速度を入力して下さい", Calc(f))
            Assert.Same(f.xTableFeed, f.ActiveControl)
            Assert.Equal("", f.xCutterPitch.Text)

            f.rbFeed.PerformClick()
            ' Spin and ToothNumber still hold 1000 and 2, so the zero feed per edge is the first
            ' input to fail.
            f.xCutterPitch.Text = "0"
            Assert.Equal("１刃あたりの送り量は0より大きな値を入力して下さい", Calc(f))
            Assert.Equal("", f.xTableFeed.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EnterMovesBetweenTheInputsAndFocusSelectsTheText()
        Using f = OpenForm()
            PressEnter(f.xRadius)
            Assert.Same(f.xScalop, f.ActiveControl)
            PressEnter(f.xScalop)
            Assert.Same(f.xRadius, f.ActiveControl)
            f.rbScalop.PerformClick()
            PressEnter(f.xRadius)
            Assert.Same(f.xXY, f.ActiveControl)

            f.rbTooth.PerformClick()
            PressEnter(f.xSpin)
            Assert.Same(f.xToothNumber, f.ActiveControl)
            PressEnter(f.xToothNumber)
            Assert.Same(f.xTableFeed, f.ActiveControl)
            PressEnter(f.xTableFeed)
            ' Enter in the last input wraps back to the first.
            Assert.Same(f.xSpin, f.ActiveControl)
            f.rbFeed.PerformClick()
            f.xToothNumber.Text = "4"
            ' The selection is cleared first, so the length of 1 seen afterwards comes from focus
            ' selecting the whole one-character "4".
            f.xToothNumber.Select(0, 0)
            PressEnter(f.xSpin)
            Assert.Equal(1, f.xToothNumber.SelectionLength)
            PressEnter(f.xToothNumber)
            Assert.Same(f.xCutterPitch, f.ActiveControl)
        End Using
    End Sub

    <Fact>
    Public Sub AFailedLinkLaunchShowsNothing()
        Using f = OpenForm()
            Dim link = f.LbLinkURL
            ' OnLinkClicked is protected, so reflection raises the click on the first link.
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
            ' With only the main form open, no message box or other window appeared for the
            ' launch.
            Assert.Equal(1, Application.OpenForms.Count)
        End Using
    End Sub

End Class
