''' <summary>
''' The rules of clsPitch that the form's jobs rest on.
''' </summary>
Public Class ClsPitchTests

    ''' <summary>
    ''' A zero or negative input in a checked case leaves the previous result as it was.
    ''' </summary>
    <Fact>
    Public Sub InputsNotAboveZeroLeaveThePreviousResult()
        ' With CalcType at its default, a zero radius must not overwrite the XYPitch of 7 set
        ' beforehand, so the assertion reads back that same 7.
        Dim c As New clsPitch With {.CutterRadius = 0, .ScalopHeight = 1, .XYPitch = 7}
        c.CalcValue()
        Assert.Equal(7D, c.XYPitch)
        ' The reverse mode is checked with the radius now positive, so the negative XYPitch is the
        ' only failing input and ScalopHeight must stay at 1.
        c.CalcType = clsPitch.enCalcType.XYtoScalop
        c.CutterRadius = 1
        c.XYPitch = -1
        c.CalcValue()
        Assert.Equal(1D, c.ScalopHeight)
        ' Spin and TableFeed are positive here, so the zero ToothNumber alone decides that
        ' CutterPitch keeps its 9.
        c = New clsPitch With {.CalcType = clsPitch.enCalcType.CutterPitch, .Spin = 100, .ToothNumber = 0, .TableFeed = 10, .CutterPitch = 9}
        c.CalcValue()
        Assert.Equal(9D, c.CutterPitch)
    End Sub

    <Fact>
    Public Sub TextsRoundToThreeDecimalsWithGroups()
        ' 1234.5678 gains a group separator and rounds to 1,234.568, 0.0004 falls to 0.000, and
        ' 0.0125 gives 0.013, so a midpoint rounds up, not to the even digit.
        Dim c As New clsPitch With {.XYPitch = 1234.5678D, .ScalopHeight = 0.0004D, .TableFeed = 2500, .CutterPitch = 0.0125D}
        Assert.Equal("1,234.568", c.XYPitchText)
        Assert.Equal("0.000", c.ScalopHeightText)
        Assert.Equal("2,500.000", c.TableFeedText)
        Assert.Equal("0.013", c.CutterPitchText)
    End Sub

    <Fact>
    Public Sub CloneCopiesEveryFieldIntoANewObject()
        Dim c As New clsPitch With {.CutterRadius = 1, .ScalopHeight = 2, .XYPitch = 3, .ToothNumber = 4, .Spin = 5, .TableFeed = 6, .CutterPitch = 7, .CalcType = clsPitch.enCalcType.TableFeed}
        ' Clone is called through ICloneable, and NotSame proves a new object came back rather
        ' than the same reference.
        Dim copy = CType(CType(c, ICloneable).Clone(), clsPitch)
        Assert.NotSame(c, copy)
        ' All eight fields go into one decimal array so a single assertion checks them, with
        ' CalcType read as its number, where TableFeed must be 3.
        Assert.Equal({1D, 2D, 3D, 4D, 5D, 6D, 7D, 3D}, {copy.CutterRadius, copy.ScalopHeight, copy.XYPitch, copy.ToothNumber, copy.Spin, copy.TableFeed, copy.CutterPitch, CDec(copy.CalcType)})
    End Sub

End Class
