''' <summary>
''' Hosts a milling calculator with two modes, each working in either direction: scallop height and
''' XY pitch from the cutter radius, and cutter pitch and table feed from spindle speed and tooth
''' count. The CalcType property is the single switch: it sets the mode on the shared clsPitch
''' instance, shows the matching panel, enables only the input field and clears the result field.
''' Enter keys move focus around the visible panel's fields. btnCalc_Click checks the text boxes,
''' copies the values into clsPitch, calls CalcValue and writes the returned text into the disabled
''' result field.
''' </summary>
Public Class frmMain

    Public Sub New()

        InitializeComponent()
        ' The field initializer leaves this True while InitializeComponent runs, so any
        ' CheckedChanged raised by the designer's radio button setup is ignored. Clearing it here
        ' lets the user's later clicks switch modes.
        _blnStart = False

    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Creates a fresh calculator, then starts in scallop-to-XY mode so the panels and enabled
        ' fields match that mode before the form is shown.
        _Calc = New clsPitch
        Me.CalcType = clsPitch.enCalcType.ScalopToXY

        Me.ActiveControl = Me.xRadius

    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' A minimized or maximized form is returned to its normal state before it closes.
        If Me.WindowState <> FormWindowState.Normal Then
            Me.WindowState = FormWindowState.Normal
        End If

    End Sub

    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        _Calc = Nothing

    End Sub

#Region "メンバー変数 + プロパティー"
    ''' <summary>
    ''' Shared by every handler and kept between clicks. Properties that the current mode does not
    ''' set keep whatever values an earlier calculation gave them.
    ''' </summary>
    Private _Calc As clsPitch
    ''' <summary>
    ''' The getter reads straight from _Calc. The setter creates _Calc if needed and keeps the
    ''' panels, enabled fields and focus in step with the chosen mode.
    ''' </summary>
    Private Property CalcType As clsPitch.enCalcType
        Get
            Return _Calc.CalcType
        End Get
        Set(ByVal value As clsPitch.enCalcType)

            If IsNothing(_Calc) Then
                _Calc = New clsPitch
            End If
            _Calc.CalcType = value

            ' Each panel serves one pair of modes, so switching direction within a pair leaves the
            ' panel and its shared inputs (radius, or spin and tooth count) unchanged.
            Me.PnPitch.Visible = (value = clsPitch.enCalcType.ScalopToXY) Or (value = clsPitch.enCalcType.XYtoScalop)
            Me.PnTooth.Visible = (value = clsPitch.enCalcType.CutterPitch) Or (value = clsPitch.enCalcType.TableFeed)

            ' Only the mode's input field is enabled. The opposite field stays disabled because
            ' btnCalc_Click writes the result there. For example, in TableFeed mode xCutterPitch
            ' is the input and xTableFeed shows the result.
            Me.xScalop.Enabled = (value = clsPitch.enCalcType.ScalopToXY)
            Me.xXY.Enabled = (value = clsPitch.enCalcType.XYtoScalop)
            Me.xCutterPitch.Enabled = (value = clsPitch.enCalcType.TableFeed)
            Me.xTableFeed.Enabled = (value = clsPitch.enCalcType.CutterPitch)

            ' Disabled fields are emptied so a result from the previous mode is not left showing
            ' as if it belonged to the new one.
            If Me.xScalop.Enabled = False Then Me.xScalop.Clear()
            If Me.xXY.Enabled = False Then Me.xXY.Clear()
            If Me.xTableFeed.Enabled = False Then Me.xTableFeed.Clear()
            If Me.xCutterPitch.Enabled = False Then Me.xCutterPitch.Clear()

            ' Focus goes to the first input of whichever panel is now visible.
            Select Case value
                Case clsPitch.enCalcType.ScalopToXY, clsPitch.enCalcType.XYtoScalop
                    Me.ActiveControl = Me.xRadius
                Case clsPitch.enCalcType.CutterPitch, clsPitch.enCalcType.TableFeed
                    Me.ActiveControl = Me.xSpin
            End Select

        End Set
    End Property
#End Region

#Region "コントロールイベント"
    Private _blnStart As Boolean = True

#Region "ピッチタイプ"

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, and these handlers do not test
    ''' Checked. Each one simply sets its own mode, so the mode ends as whichever handler runs last.
    ''' </summary>
    Private Sub rbXY_CheckedChanged(sender As Object, e As EventArgs) Handles rbXY.CheckedChanged
        If _blnStart = True Then Exit Sub
        Me.CalcType = clsPitch.enCalcType.ScalopToXY
    End Sub

    Private Sub rbScalop_CheckedChanged(sender As Object, e As EventArgs) Handles rbScalop.CheckedChanged
        If _blnStart = True Then Exit Sub
        Me.CalcType = clsPitch.enCalcType.XYtoScalop
    End Sub

    Private Sub rbTooth_CheckedChanged(sender As Object, e As EventArgs) Handles rbTooth.CheckedChanged
        If _blnStart = True Then Exit Sub
        Me.CalcType = clsPitch.enCalcType.CutterPitch
    End Sub

    Private Sub rbFeed_CheckedChanged(sender As Object, e As EventArgs) Handles rbFeed.CheckedChanged
        If _blnStart = True Then Exit Sub
        Me.CalcType = clsPitch.enCalcType.TableFeed
    End Sub

#End Region

#Region "工具半径"

    ''' <summary>
    ''' Selecting all on focus lets a typed value replace the old one instead of being appended to
    ''' it.
    ''' </summary>
    Private Sub xRadius_GotFocus(sender As Object, e As EventArgs) Handles xRadius.GotFocus
        Me.xRadius.SelectAll()
    End Sub

    Private Sub xRadius_KeyDown(sender As Object, e As KeyEventArgs) Handles xRadius.KeyDown

        ' Enter moves from the radius to whichever of scallop or XY is the enabled input. That
        ' field's own Enter handler returns to the radius, so focus cycles between the two.
        If e.KeyCode = Keys.Enter Then
            If Me.xScalop.Enabled = True Then
                Me.ActiveControl = Me.xScalop
            Else
                Me.ActiveControl = Me.xXY
            End If
        End If

    End Sub

#End Region

#Region "スキャロップ"

    Private Sub xScalop_GotFocus(sender As Object, e As EventArgs) Handles xScalop.GotFocus
        Me.xScalop.SelectAll()
    End Sub

    Private Sub xScalop_KeyDown(sender As Object, e As KeyEventArgs) Handles xScalop.KeyDown

        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.xRadius
        End If

    End Sub

#End Region

#Region "XYピッチ"

    Private Sub xXY_GotFocus(sender As Object, e As EventArgs) Handles xXY.GotFocus
        Me.xXY.SelectAll()
    End Sub

    Private Sub xXY_KeyDown(sender As Object, e As KeyEventArgs) Handles xXY.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.xRadius
        End If
    End Sub

#End Region

#Region "スピンドル回転数"

    Private Sub xSpin_GotFocus(sender As Object, e As EventArgs) Handles xSpin.GotFocus
        Me.xSpin.SelectAll()
    End Sub

    Private Sub xSpin_KeyDown(sender As Object, e As KeyEventArgs) Handles xSpin.KeyDown
        ' On the tooth panel, Enter moves spin, then tooth count, then the enabled feed or pitch
        ' field, then back to spin.
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.xToothNumber
        End If
    End Sub

#End Region

#Region "刃数"

    Private Sub xToothNumber_GotFocus(sender As Object, e As EventArgs) Handles xToothNumber.GotFocus
        Me.xToothNumber.SelectAll()
    End Sub

    Private Sub xToothNumber_KeyDown(sender As Object, e As KeyEventArgs) Handles xToothNumber.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.xTableFeed.Enabled = True Then
                Me.ActiveControl = Me.xTableFeed
            Else
                Me.ActiveControl = Me.xCutterPitch
            End If
        End If
    End Sub

#End Region

#Region "送り速度"

    Private Sub xTableFeed_GotFocus(sender As Object, e As EventArgs) Handles xTableFeed.GotFocus
        Me.xTableFeed.SelectAll()
    End Sub

    Private Sub xTableFeed_KeyDown(sender As Object, e As KeyEventArgs) Handles xTableFeed.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.xSpin
        End If
    End Sub

#End Region

#Region "1刃辺りの送り量"

    Private Sub xCutterPitch_GotFocus(sender As Object, e As EventArgs) Handles xCutterPitch.GotFocus
        Me.xCutterPitch.SelectAll()
    End Sub

    Private Sub xCutterPitch_KeyDown(sender As Object, e As KeyEventArgs) Handles xCutterPitch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.xSpin
        End If
    End Sub

#End Region

#Region "コマンドボタン"
    ''' <summary>
    ''' Validation runs in two passes. The first pass checks the inputs common to the visible panel,
    ''' and the second checks the mode's own input. The first failure shows a message built from
    ''' that field's label, focuses the field and exits, so _Calc is not asked to calculate.
    ''' </summary>
    Private Sub btnCalc_Click(sender As Object, e As EventArgs) Handles btnCalc.Click

        Select Case Me.CalcType
            Case clsPitch.enCalcType.ScalopToXY, clsPitch.enCalcType.XYtoScalop
                ' Blank input is checked separately from non-positive input so each case gets its
                ' own message.
                If Trim(Me.xRadius.Text).Length = 0 Then
                    MsgBox(Me.LbRadius.Text & "を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xRadius
                    Exit Sub
                End If
                ' Val reads only the leading number and returns 0 for non-numeric text. So "abc"
                ' fails this check as zero, while "1.5mm" is accepted as 1.5.
                If Val(Me.xRadius.Text) <= 0 Then
                    MsgBox(Me.LbRadius.Text & "は0より大きな値を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xRadius
                    Exit Sub
                End If
                _Calc.CutterRadius = CDec(Val(Me.xRadius.Text))

            Case clsPitch.enCalcType.CutterPitch, clsPitch.enCalcType.TableFeed


                If Trim(Me.xSpin.Text).Length = 0 Then
                    MsgBox(Me.LbSpin.Text & "を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xSpin
                    Exit Sub
                End If
                If Val(Me.xSpin.Text) <= 0 Then
                    MsgBox(Me.LbSpin.Text & "は0より大きな値を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xSpin
                    Exit Sub
                End If


                If Trim(Me.xToothNumber.Text).Length = 0 Then
                    MsgBox(Me.LbToothNumber.Text & "を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xToothNumber
                    Exit Sub
                End If
                If Val(Me.xToothNumber.Text) <= 0 Then
                    MsgBox(Me.LbToothNumber.Text & "は0より大きな値を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xToothNumber
                    Exit Sub
                End If
                _Calc.Spin = CDec(Val(Me.xSpin.Text))
                ' CInt rounds the parsed value to the nearest integer, with halves going to the
                ' even number. For example, "3.6" becomes 4 and "2.5" becomes 2.
                _Calc.ToothNumber = CInt(Val(Me.xToothNumber.Text))

        End Select

        ' By this point the common inputs are valid and already stored in _Calc. Each branch adds
        ' the one value its mode needs, calls CalcValue, and shows the text-formatted result in
        ' the field that the CalcType setter disabled.
        Select Case Me.CalcType
            Case clsPitch.enCalcType.ScalopToXY
                If Trim(Me.xScalop.Text).Length = 0 Then
                    MsgBox(Me.LbScalop.Text & "を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xScalop
                    Exit Sub
                End If
                If Val(Me.xScalop.Text) <= 0 Then
                    MsgBox(Me.LbScalop.Text & "は0より大きな値を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xScalop
                    Exit Sub
                End If
                _Calc.ScalopHeight = CDec(Val(Me.xScalop.Text))

                _Calc.CalcValue()
                Me.xXY.Text = _Calc.XYPitchText

            Case clsPitch.enCalcType.XYtoScalop

                If Trim(Me.xXY.Text).Length = 0 Then
                    MsgBox(Me.LbXY.Text & "を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xXY
                    Exit Sub
                End If
                If Val(Me.xXY.Text) <= 0 Then
                    MsgBox(Me.LbXY.Text & "は0より大きな値を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xXY
                    Exit Sub
                End If
                _Calc.XYPitch = CDec(Val(Me.xXY.Text))

                _Calc.CalcValue()
                Me.xScalop.Text = _Calc.ScalopHeightText

            Case clsPitch.enCalcType.CutterPitch

                If Trim(Me.xTableFeed.Text).Length = 0 Then
                    MsgBox(Me.LbTableFeed.Text & "を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xTableFeed
                    Exit Sub
                End If
                If Val(Me.xTableFeed.Text) <= 0 Then
                    MsgBox(Me.LbTableFeed.Text & "は0より大きな値を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xTableFeed
                    Exit Sub
                End If
                _Calc.TableFeed = CDec(Val(Me.xTableFeed.Text))
                _Calc.CalcValue()
                Me.xCutterPitch.Text = _Calc.CutterPitchText

            Case clsPitch.enCalcType.TableFeed

                If Trim(Me.xCutterPitch.Text).Length = 0 Then
                    MsgBox(Me.LbCutterPitch.Text & "を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xCutterPitch
                    Exit Sub
                End If
                If Val(Me.xCutterPitch.Text) <= 0 Then
                    MsgBox(Me.LbCutterPitch.Text & "は0より大きな値を入力して下さい", MsgBoxStyle.Information)
                    Me.ActiveControl = Me.xCutterPitch
                    Exit Sub
                End If
                _Calc.CutterPitch = CDec(Val(Me.xCutterPitch.Text))
                _Calc.CalcValue()
                Me.xTableFeed.Text = _Calc.TableFeedText

        End Select

    End Sub

    Private Sub btnQuit_Click(sender As Object, e As EventArgs) Handles btnQuit.Click
        ' Closing raises FormClosing and then FormClosed, which restore the window state and
        ' release _Calc.
        Me.Close()
    End Sub

    Private Sub LbLinkURL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LbLinkURL.LinkClicked
        ' Opens the address through the shell's default handler. If launching fails, the exception
        ' is swallowed and the click does nothing.
        Try
            System.Diagnostics.Process.Start("http://www.toolmaker.example/")
        Catch ex As Exception
        End Try
    End Sub
#End Region

#End Region

End Class
