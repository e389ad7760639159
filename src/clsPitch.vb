Imports System

''' <summary>
''' Holds cutting-tool inputs and results as public fields; CalcType picks which one CalcValue
''' derives from the others.
''' </summary>
Public Class clsPitch
  Implements ICloneable

#Region "列挙"
  Public Enum enCalcType
    ScalopToXY = 0
    XYtoScalop = 1
    CutterPitch = 2
    TableFeed = 3
  End Enum
#End Region

#Region "定数"
  ''' <summary>
  ''' Shared factor in both scallop formulas, so the two directions stay exact inverses of each
  ''' other.
  ''' </summary>
  Public Const CT_ScalopFactor As Decimal = 8
#End Region

#Region "変数"
  Public CutterRadius As Decimal
  Public ScalopHeight As Decimal
  Public XYPitch As Decimal
  Public ToothNumber As Integer
  Public Spin As Decimal
  Public TableFeed As Decimal
  Public CutterPitch As Decimal
  Public CalcType As enCalcType
#End Region

#Region "初期化"
  ''' <summary>
  ''' ToothNumber starts at 1 while every other number starts at zero, so a fresh object fails the
  ''' input checks until real values are set.
  ''' </summary>
  Private Sub Initialize()
    With Me
      .CutterRadius = 0
      .ScalopHeight = 0
      .XYPitch = 0
      .ToothNumber = 1
      .Spin = 0
      .TableFeed = 0
      .CutterPitch = 0
      .CalcType = enCalcType.ScalopToXY
    End With

  End Sub
  Public Sub New()
    Me.Initialize()
  End Sub
#End Region

#Region "計算M"
  ''' <summary>
  ''' On a zero or negative input the case exits without changing any field, so the previous result
  ''' stays.
  ''' </summary>
  Public Sub CalcValue()
    With Me
      Select Case .CalcType
        ' Worked example: radius 5 and height 0.01 give sqrt(8*5*0.01) = sqrt(0.4), about 0.632,
        ' as XYPitch.
        Case enCalcType.ScalopToXY
          '入力チェック
          If .CutterRadius <= 0 Then
            Exit Sub
          End If
          If .ScalopHeight <= 0 Then
            Exit Sub
          End If

          '計算
          .XYPitch = Math.Sqrt(CT_ScalopFactor * .CutterRadius * .ScalopHeight)
        ' Inverse of the case above: pitch 0.632 with radius 5 gives 0.632*0.632/40, about 0.01.
        Case enCalcType.XYtoScalop
          '入力チェック
          If .CutterRadius <= 0 Then
            Exit Sub
          End If
          If .XYPitch <= 0 Then
            Exit Sub
          End If

          '計算
          .ScalopHeight = .XYPitch * .XYPitch / (CT_ScalopFactor * .CutterRadius)
        ' Divides the feed among teeth and spin, for example 600/(4*1500) = 0.1.
        Case enCalcType.CutterPitch
          '入力チェック
          If .ToothNumber <= 0 Or .Spin <= 0 Then
            Exit Sub
          End If
          If .TableFeed <= 0 Then
            Exit Sub
          End If

          '計算
          .CutterPitch = .TableFeed / (.ToothNumber * .Spin)
        ' No input check here, so zero or negative inputs overwrite TableFeed with a zero or
        ' negative result, for example 0.1*4*1500 = 600.
        Case enCalcType.TableFeed
          '計算
          .TableFeed = .CutterPitch * .ToothNumber * .Spin
      End Select
    End With
  End Sub
#End Region

#Region "テキスト"
  ''' <summary>
  ''' Each text property shows three decimals with digit grouping, for example 1234.5 as 1,234.500.
  ''' </summary>
  Public ReadOnly Property XYPitchText() As String
    Get
      Return Format(XYPitch, "#,##0.000")
    End Get
  End Property

  Public ReadOnly Property ScalopHeightText() As String
    Get
      Return Format(ScalopHeight, "#,##0.000")
    End Get
  End Property
  Public ReadOnly Property TableFeedText() As String
    Get
      Return Format(TableFeed, "#,##0.000")
    End Get
  End Property
  Public ReadOnly Property CutterPitchText() As String
    Get
      Return Format(CutterPitch, "#,##0.000")
    End Get
  End Property
#End Region

#Region "Clone"
  ''' <summary>
  ''' Copies each field by hand, so a new field must be added here too.
  ''' </summary>
  Public Function Clone() As clsPitch
    ' New runs Initialize first, and then each copied field overwrites its default.
    Dim Temp As New clsPitch
    With Me
      Temp.CutterRadius = .CutterRadius
      Temp.ScalopHeight = .ScalopHeight
      Temp.XYPitch = .XYPitch
      Temp.ToothNumber = .ToothNumber
      Temp.Spin = .Spin
      Temp.TableFeed = .TableFeed
      Temp.CutterPitch = .CutterPitch
      Temp.CalcType = .CalcType
    End With
    Return Temp
  End Function
  ''' <summary>
  ''' ICloneable.Clone hands back the typed copy as Object.
  ''' </summary>
  Public Function ICloneableClone() As Object Implements System.ICloneable.Clone
    Return Clone()
  End Function
#End Region

End Class
