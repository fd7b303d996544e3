Imports ColorCalibration
Imports i1d3Dll
Public Class cls_AdjustBL

    Private m_ErrorRange As Integer '*** Error range of backlight luminance accept deviation, It mainly set as storage file from user define value 
    ''' <summary>
    ''' This one value serves both as the stability threshold between readings and as the lowest
    ''' reading accepted.
    ''' </summary>
    Private m_LvDiffRange As Single = 1.5 '*** If backlight bright is less than and equal this value, had backlight bleeding issue , It will been warning message.
    Private m_PWM_Max As Integer = 0
    Private m_PWM_Min As Integer = 0
    '[Enum] AdjBLType
    Public Enum AdjBLType As UShort
        PWM_Max = 0
        PWM_Min = 1
    End Enum

#Region "Detail adjust"
    Private Function Get_PWM_Adjust_Detail(ByVal TargetLv As Single, ByVal iPWM As Integer, ByVal OP_Code As Integer, ByRef Lv As Single) As Integer
        Dim LvDiff As Single = 0
        Dim IsContinue As Boolean = False
        Dim count As Integer = 0
        Dim tPWM As Integer
        ' Steps one level at a time, for at most 20 writes. A write to the maximum or minimum
        ' register happens on every pass.
        Do
            If OP_Code = cls_ColorCalibration.BL_PWM_MIN Then
                Venus.m_clsColorCalibration.clsComPortServ.SetPWMMin(iPWM)
            Else
                Venus.m_clsColorCalibration.clsComPortServ.SetPWMMax(iPWM)
            End If
            Lv = Get_Lv()
            Venus.m_clsColorCalibration.SetLog("-> (Detail)Get Lux : " & Lv & ", PWM = " & iPWM)
            tPWM = iPWM
            LvDiff = Lv - TargetLv
            If Math.Abs(LvDiff) <= m_ErrorRange Then Exit Do
            If LvDiff >= 0 Then
                If iPWM > Venus.m_clsColorCalibration.m_BLAdj_PWM_Min + 1 Then
                    iPWM -= 1
                    IsContinue = True
                Else
                    Venus.m_clsColorCalibration.SetLog("Waring : The PWM already set minimum value, but it still can't meet target lux ")
                    IsContinue = False
                End If
            Else
                If iPWM < Venus.m_clsColorCalibration.m_BLAdj_PWM_Max - 1 Then
                    iPWM += 1
                    IsContinue = True
                Else
                    Venus.m_clsColorCalibration.SetLog("Waring : The PWM already set maximum value, but it still can't meet target lux ")
                    IsContinue = False
                End If
            End If
            count += 1
        Loop While IsContinue = True And count < 20
        ' Returns the last level written and measured, not the level stepped to after it. Lv holds
        ' that level's reading.
        Get_PWM_Adjust_Detail = tPWM
    End Function

    ''' <summary>
    ''' Measures at the full top level to see whether the target minus the error range can be
    ''' reached at all. False means the search is skipped.
    ''' </summary>
    Private Function CheckPWMMaxValue(ByVal TargetLv As Single) As Boolean

        Dim Lv As Single
        LoadPWMLimits()
        Venus.m_clsColorCalibration.clsComPortServ.SetPWMMax(m_PWM_Max)
        Lv = Get_Lv()
        If TargetLv > Lv Then
            Venus.m_clsColorCalibration.SetLog("Warning : Current max lux = " & Lv & " , the backlight is not enough bright")
            CheckPWMMaxValue = False
        Else
            CheckPWMMaxValue = True
        End If
        Venus.m_clsColorCalibration.SetLog("CheckPWMMaxValue : Current Panel Max lux = " & Lv)
    End Function
    ''' <summary>
    ''' Same check at the lowest level, against the target plus the error range.
    ''' </summary>
    Private Function CheckPWMMinValue(ByVal TargetLv As Single) As Boolean
        Dim Lv As Single
        LoadPWMLimits()
        Venus.m_clsColorCalibration.clsComPortServ.SetPWMMin(m_PWM_Min)
        Lv = Get_Lv()
        If TargetLv < Lv Then
            Venus.m_clsColorCalibration.SetLog("Warning : Current min lux = " & Lv & " , the backlight is not enough dark")
            CheckPWMMinValue = False
        Else
            CheckPWMMinValue = True
        End If
        Venus.m_clsColorCalibration.SetLog("CheckPWMMinValue : Current Panel Min lux = " & Lv)

    End Function

    Public Function Get_Lv() As Single
        Dim i As Integer = 0
        Dim Lv_x(), Lv_Diff() As Single
        Dim Aver_Value As Single
        Dim MesaureCnt As Integer
        Dim AutoIncrease As Integer = 0
        Dim LvDiffRange As Single = m_LvDiffRange

        MesaureCnt = 10   '*** User must set 10 time in this function
        ReDim Lv_x(MesaureCnt - 1)
        ReDim Lv_Diff(MesaureCnt - 1)
        Aver_Value = 0
        AutoIncrease = 0
Check:
        ' Takes up to 10 readings, 200 ms apart. It returns as soon as the mean of the last two
        ' successive differences is within m_LvDiffRange. For example, readings 100, 101, 102 give
        ' differences 1 and 1, mean 1, so 102 is returned after three readings. LvDiffRange starts
        ' at m_LvDiffRange on every call.
        For i = 0 To MesaureCnt - 1
            Venus.m_clsColorCalibration.clsComPortServ.Wait(200)
            Venus.i1d3Measure()
            Lv_x(i) = Venus.i1d3.Lv
            ' LvDiffRange is also the lowest reading accepted. Any sample below it aborts the
            ' whole measurement with error 111.
            If Lv_x(i) < LvDiffRange Then
                Throw New MyException(MyException.Err_Class_t.Calibration, 111)
            End If
            If i > 0 Then
                Lv_Diff(i) = Math.Abs(Lv_x(i) - Lv_x(i - 1))
                If i > 1 Then
                    Aver_Value = (Lv_Diff(i) + Lv_Diff(i - 1)) / 2     '*** Get average value to check backlight bleeding
                    If Aver_Value <= LvDiffRange Then
                        Return Lv_x(i)
                    End If
                End If

            End If
        Next
        ' The wider threshold holds for the rest of this call only. It goes 1.5, then 4.5, then
        ' 7.5, and the floor checked above rises with it.
        LvDiffRange = LvDiffRange + 3            '*** Widen LvDiffRange because it still can't get fine Lv value.
        AutoIncrease = AutoIncrease + 1
        ' The pass runs three times in all before error 120 is thrown.
        If AutoIncrease <= 2 Then GoTo Check
        Throw New MyException(MyException.Err_Class_t.Calibration, 120)
    End Function

    Sub LoadPWMLimits()
        ' Only model "PH550" uses the configured maximum. Other models use 0xFF.
        m_PWM_Min = Venus.m_clsColorCalibration.m_BLAdj_PWM_Min
        If Venus.m_TVWall_items(Venus.GetCurrentMonitorID).GetModel_Name = "PH550" Then
            m_PWM_Max = Venus.m_clsColorCalibration.m_BLAdj_PWM_Max
        Else
            m_PWM_Max = &HFF
        End If
        Venus.m_clsColorCalibration.SetLog("Set PWM Max = " & m_PWM_Max & "... ")
    End Sub
#End Region

#Region "Adjust backlight luminance"
    Public Function AdjBL(ByRef AdjType As UInt16, ByRef iPWM As UInt16, ByVal TargetLV As Single, ByVal ErrorRange As Integer, ByRef IsRoughlyAdjust As Boolean) As Object
        Dim PWM_Code As Integer
        Dim IsOtherLevelTried As Boolean = False
        Dim cnt As Integer
        Dim LvDiff As Single
        Dim AdjResult As Boolean
        Dim Current_Lv As Single
        Dim Detail_Lv As Single
        Dim TPWM As Integer
        Dim Best_PWM As Integer = -1

        IsOtherLevelTried = False
        AdjResult = False
        LvDiff = 0
        LoadPWMLimits()
        m_ErrorRange = ErrorRange
        AdjResult = False
        Venus.m_clsColorCalibration.clsComPortServ.PatternOut(0, &HFF)        '*** Display White-Window (WW) pattern
        Venus.m_clsColorCalibration.SetLog("Using algorithm to calculate target PWM ... ")
        AdjResult = SetBLCoff(iPWM, TargetLV)

        '*** Using algorithm to calculate PWM Max and PWM Min when backlight adjust range is high ,Otherwise using Adjust PWM Min/Max method to adjust luminance. 
        If AdjType = AdjBLType.PWM_Max Then             '*** Adjusting PWM MAX ***
            PWM_Code = cls_ColorCalibration.BL_PWM_MAX
            If Not CheckPWMMaxValue(TargetLV - ErrorRange) Then GoTo EndOf_Algorithm
            Do
Check:
                Venus.m_clsColorCalibration.SetLog("-> Set PWM MAX = " & iPWM)
                Venus.m_clsColorCalibration.clsComPortServ.SetPWMMax(iPWM)
                Current_Lv = Get_Lv()
                LvDiff = Current_Lv - TargetLV
                Venus.m_clsColorCalibration.SetLog("-> Get current Lux  = " & Current_Lv & ", Delta Lux = " & LvDiff & ", Error range = " & ErrorRange)

                '* find PWM for next loop use
                If Best_PWM = -1 And Math.Abs(LvDiff) < (2 * ErrorRange) Then
                    Best_PWM = iPWM
                End If

                If LvDiff >= 0 Then
                    ' A step of 5 has to stay above the configured limit. Reaching the limit skips
                    ' the detail stage; the result is whether that last reading is within range.
                    If iPWM > Venus.m_clsColorCalibration.m_BLAdj_PWM_Min + 5 Then
                        iPWM = iPWM - 5
                    Else
                        Venus.m_clsColorCalibration.SetLog("Waring : The PWM already set minimum value, but it still can't meet target lux ")
                        AdjResult = Math.Abs(LvDiff) <= ErrorRange
                        GoTo EndOf_Algorithm
                    End If
                Else
                    If iPWM < Venus.m_clsColorCalibration.m_BLAdj_PWM_Max - 5 Then
                        iPWM = iPWM + 5
                    Else
                        Venus.m_clsColorCalibration.SetLog("Waring : The PWM already set maximum value, but it still can't meet target lux ")
                        AdjResult = Math.Abs(LvDiff) <= ErrorRange
                        GoTo EndOf_Algorithm
                    End If
                End If
            Loop While iPWM >= Venus.m_clsColorCalibration.m_BLAdj_PWM_Min And Best_PWM = -1

        ElseIf AdjType = AdjBLType.PWM_Min Then  '*** Adjusting PWM MIN *** 
            ' The minimum search always starts at 1. The level computed by SetBLCoff is not used
            ' here.
            iPWM = 1
            PWM_Code = cls_ColorCalibration.BL_PWM_MIN
CheckMin:
            If Not CheckPWMMinValue(TargetLV + ErrorRange) Then GoTo EndOf_Algorithm
            Do
                Venus.m_clsColorCalibration.SetLog("-> Set PWM MIN = " & iPWM)
                Venus.m_clsColorCalibration.clsComPortServ.SetPWMMin(iPWM)
                Current_Lv = Get_Lv()
                LvDiff = Current_Lv - TargetLV
                Venus.m_clsColorCalibration.SetLog("-> Get current Lux  = " & Current_Lv & ", Delta Lux = " & LvDiff & ", Error range = " & ErrorRange)

                '* find PWM for next loop use
                If Best_PWM = -1 And Math.Abs(LvDiff) < (2 * ErrorRange) Then
                    Best_PWM = iPWM
                End If
                If LvDiff >= 0 Then
                    If iPWM > Venus.m_clsColorCalibration.m_BLAdj_PWM_Min + 5 Then
                        iPWM = iPWM - 5
                    Else
                        Venus.m_clsColorCalibration.SetLog("Waring : The PWM already set minimum value, but it still can't meet target lux ")
                        AdjResult = Math.Abs(LvDiff) <= ErrorRange
                        GoTo EndOf_Algorithm
                    End If
                Else
                    If iPWM < Venus.m_clsColorCalibration.m_BLAdj_PWM_Max - 5 Then
                        iPWM = iPWM + 5
                    Else
                        Venus.m_clsColorCalibration.SetLog("Waring : The PWM already set maximum value, but it still can't meet target lux ")
                        AdjResult = Math.Abs(LvDiff) <= ErrorRange
                        GoTo EndOf_Algorithm
                    End If
                End If
            Loop While iPWM <= Venus.m_clsColorCalibration.m_BLAdj_PWM_Max And Best_PWM = -1
        End If
        If Math.Abs(LvDiff) <= ErrorRange Then
            AdjResult = True
        Else
            Venus.m_clsColorCalibration.SetLog("(Detail) Adjust backlight ...")            '*** 1. start adjust backlight to meet target Lv value
            For cnt = 0 To 9
                TPWM = Get_PWM_Adjust_Detail(TargetLV, Best_PWM, PWM_Code, Detail_Lv)
                Best_PWM = TPWM
                If PWM_Code = cls_ColorCalibration.BL_PWM_MIN Then
                    Venus.m_clsColorCalibration.clsComPortServ.SetPWMMin(TPWM)
                Else
                    Venus.m_clsColorCalibration.clsComPortServ.SetPWMMax(TPWM)
                End If

                '*** 2. check backlight luminance had deviation range [normal]
                If (TPWM < Venus.m_clsColorCalibration.m_BLAdj_PWM_Min Or TPWM > Venus.m_clsColorCalibration.m_BLAdj_PWM_Max) AndAlso (Detail_Lv > TargetLV And cnt > 1) Then
                    Exit For
                End If
                If Math.Abs(TargetLV - Detail_Lv) <= ErrorRange Then
                    Exit For
                Else
                    ' Each direction gets one switch. IsOtherLevelTried records that the other level
                    ' was already tried, and a second miss falls through to RefixThis.
                    If PWM_Code = cls_ColorCalibration.BL_PWM_MIN Then
                        Venus.m_clsColorCalibration.SetLog("Detail Adjust Min Fail..")
                        PWM_Code = cls_ColorCalibration.BL_PWM_MAX
                        If IsOtherLevelTried = True Then
                            GoTo RefixThis
                        End If
                        Best_PWM = -1
                        iPWM = Venus.m_clsColorCalibration.m_BLAdj_PWM_Max
                        IsOtherLevelTried = True
                        Venus.m_clsColorCalibration.SetLog("Change to adjust PWM Max")
                        ' This re-enters the coarse loop for the maximum level with Best_PWM
                        ' cleared, so a new coarse match is searched.
                        GoTo Check
                    Else
                        Venus.m_clsColorCalibration.SetLog("Detail Adjust Max Fail..")
                        PWM_Code = cls_ColorCalibration.BL_PWM_MIN
                        If IsOtherLevelTried = False Then
                            Best_PWM = -1
                            iPWM = Venus.m_clsColorCalibration.m_BLAdj_PWM_Min
                            IsOtherLevelTried = True
                            Venus.m_clsColorCalibration.SetLog("Change to adjust PWM Min")
                            GoTo CheckMin
                        End If
                    End If
                End If
RefixThis:
                ' The next round starts from the value read back from the panel for the current
                ' code, not from the last detail result.
                Best_PWM = Venus.m_clsColorCalibration.clsComPortServ.GETFunction(PWM_Code)
            Next
        End If
EndOf_Algorithm:
        ' Detail_Lv is only set by the detail stage. When the coarse stage already hit the range,
        ' Detail_Lv is 0, this check normally fails and the result comes from the earlier
        ' assignment.
        LvDiff = TargetLV - Detail_Lv
        If Math.Abs(LvDiff) <= ErrorRange Then
            If PWM_Code = cls_ColorCalibration.BL_PWM_MIN Then
                Venus.m_clsColorCalibration.SetLog("Finish Lux: " & Detail_Lv & ", PWM Min= " & TPWM & ", Delta Lux = " & LvDiff & ", Error range = " & ErrorRange)
            Else
                Venus.m_clsColorCalibration.SetLog("Finish Lux: " & Detail_Lv & ", PWM Max= " & TPWM & ", Delta Lux = " & LvDiff & ", Error range = " & ErrorRange)
            End If
            AdjResult = True
        End If
        AdjBL = AdjResult
    End Function
#End Region

#Region "Algorithm"
    ''' <summary>
    ''' TargetLv is an Integer here, so a Single target is rounded on the call. The maximum level
    ''' stays at the midpoint after the three measurements.
    ''' </summary>
    Private Function SetBLCoff(ByRef iPWM As Integer, ByVal TargetLv As Integer) As Boolean
        Dim myCalc As New ColorCalibration.ColorCalibration
        Dim i As Integer = 0
        Dim PWM(2) As Single
        Dim Lv(2) As Single
        Dim MaxBL As Integer = 0
        Dim LowPWM As Integer = 0
        Dim MidPWM As Integer = 0

        ' The three fit points are the top level, the configured minimum plus 40, and their
        ' midpoint. With minimum 20 and top 0xFF, the points are 255, 60 and 158 (157.5 rounds to
        ' even).
        LowPWM = Venus.m_clsColorCalibration.m_BLAdj_PWM_Min + 40
        MidPWM = 0

        If Venus.m_TVWall_items(Venus.GetCurrentMonitorID).GetModel_Name = "PH550" Then
            MaxBL = Venus.m_clsColorCalibration.m_BLAdj_PWM_Max
        Else
            MaxBL = &HFF
        End If

        '*** Iniyialize data
        MidPWM = (MaxBL + LowPWM) / 2
        PWM = {MaxBL, LowPWM, MidPWM}

        '*** Calculate luminance when setting different backlight level
        For i = 0 To 2 Step 1                 '*** 3 points 
            Venus.m_clsColorCalibration.clsComPortServ.SetPWMMax(PWM(i))
            Lv(i) = Get_Lv()
        Next

        '*** Using 3 point to calculate regression coefficient 
        myCalc.SetBacklightCurveCoefficient(3, PWM, Lv)

        '*** Set regression cofficient into file, It will be used in converting algorithm luminance to backlight PWM value 
        Venus.m_clsColorCalibration.CalDataList(Venus.m_clsColorCalibration.CalCnt - 1).SetBLCoff(myCalc.BLCurve_m, myCalc.BLCurve_b)

        '*** Convert luminance to backlight PWM 
        iPWM = myCalc.CalculatePWMValue(TargetLv, Venus.m_clsColorCalibration.CalDataList(Venus.m_clsColorCalibration.CalCnt - 1).BLCoff_m, Venus.m_clsColorCalibration.CalDataList(Venus.m_clsColorCalibration.CalCnt - 1).BLCoff_b)

        '*** Error handling when converting
        If iPWM > Venus.m_clsColorCalibration.m_BLAdj_PWM_Max Or iPWM < Venus.m_clsColorCalibration.m_BLAdj_PWM_Min Then
            If Venus.m_TVWall_items(Venus.GetCurrentMonitorID).GetModel_Name = "PH550" Then
                iPWM = Venus.m_clsColorCalibration.m_BLAdj_PWM_Max
            Else
                iPWM = &HFF
            End If
            SetBLCoff = False
        Else
            SetBLCoff = True
        End If

    End Function

#End Region

End Class
