' Stand-in for the gas-exchange instrument: reads the console's commands on stdin and writes the instrument's lines on stdout (protocol: README).
Imports System.Collections.Concurrent
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Threading

''' <summary>
''' Lines go out ended by CR alone. Commands end in CR (LF is taken as well), except the single characters G, Q, 1, 2, 4, 5, 6
''' and v and the two-character I1..I5, which the console writes raw; they are recognised at the start of a line.
''' </summary>
Module InstrumentStandIn
    ' The simulated surroundings: ambient CO2 (umol mol-1) and H2O (mb), air temperature (C), pressure (mb), daylight PAR, supply volts.
    Private Const kAmbCO2 As Double = 400, kAmbH2O As Double = 15, kTamb As Double = 24, kPatm As Double = 1013
    Private Const kAmbPar As Double = 1000, kVolts As Double = 12.2
    ' What the sensors read of a true 1 before calibration: CO2 ref, H2O ref, CO2 an, H2O an; mid-range CO2; PAR external, internal.
    Private ReadOnly kSens() As Double = {0.985, 1.012, 0.978, 1.02}
    Private Const kSensMid As Double = 1.015, kSensParE As Double = 0.97, kSensParI As Double = 0.93
    Private Const kTick As Integer = 2000                         ' ms between M lines (G or C readings while calibrating)

    Private ReadOnly mIn As New BlockingCollection(Of Integer)   ' bytes from stdin, -1 at its end
    Private ReadOnly mOut As Stream = Console.OpenStandardOutput()
    Private ReadOnly mRnd As New Random()

    ' The last S and J lines' values, token 1 onward. S4: leaf area, cuvette flow, CO2 value, H2O value, temperature, light,
    ' CO2 code, H2O code. J1: pulses, intensity, ... J2: gain, level, on. J5: pulses, duration, intensities.
    Private mS1() As Double = {1, 30, 100, 1, 0}
    Private mS2() As Double = {0, 0, 0.16, 0.4, 0, 0, 0.5}
    Private mS3() As Double = {14, 255, 2000, 1, 1, 1, 1}
    Private mS4() As Double = {2.5, 200, 0, 0, 25, 0, 1, 3}
    Private mLight As Double = 0, mTpCode As Integer = 1, mLightMode As Integer = 1   ' S9: intensity, temperature code, light mode
    Private mDb() As Double = {0, 0, 0, 0, 0, 0}                 ' Sa: stored diff bal a, b, c for CO2, then for H2O
    Private mJ1() As Double = {15, 9000, 0.3, 38, 37, 25, 0}
    Private mJ2() As Double = {50, 4, 0}
    Private mJ5() As Double = {15, 0.3, 6000, 5000, 4000, 0, 0}
    Private mDark As Boolean = False                               ' J3,1 until J3,2 or J3,3: actinic light off

    ' Calibration factors CO2 ref, H2O ref, CO2 an, H2O an (factory 1), the result waiting for 4/5/6, the mid-range factor.
    Private mFac() As Double = {1, 1, 1, 1}
    Private mNewFac() As Double = Nothing
    Private mMid As Double = 1, mNewMid As Double = 0
    Private mB5() As Double = {0, 0, 2000, 75, 25, 5, 100, 10}   ' LowC, LowH, HighC, HighH, CDif, HDif, CalCO2, CalH2O
    Private mCalMode As Integer = 0                                ' 0 none, 1 span calibration, 2 mid-range (C,9999,...)
    Private mCheck As Integer = 0                                  ' G lines sent since G; 0 = no check
    Private mParE As Single = 1, mParI As Single = 1               ' PAR factors, k1 registers 4F and 4E

    ' Module versions and serial numbers in v-line order: console, air, PLC, IRGA, APA.
    Private mVer() As Double = {3.04, 3.03, 3.05, 3.02, 3.01}
    Private ReadOnly mSN() As Integer = {1234, 2211, 3302, 4410, 5120}
    Private mClock As TimeSpan = TimeSpan.Zero                     ' instrument clock minus this machine's clock
    Private mLastZero As DateTime = Now

    Private mCO2r As Double = kAmbCO2, mH2Or As Double = kAmbH2O, mTcuv As Double = kTamb
    Private mMaxC As Double = -1                                   ' Max C search: 0 searching, -1 none/not found, > 0 found
    Private mLedStep As Integer = 0                                ' LED test (S9 light mode 4): 1..6 running, 7 done
    Private mEPending As String = ""                               ' E code to send after the next M line
    Private mCount As Integer = 0

    Sub Main()
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Dim lReader As New Thread(AddressOf ReadInput)
        lReader.IsBackground = True
        lReader.Start()
        Send("F")
        For i As Integer = 1 To 8
            SendB(i)
        Next
        SendV()
        Dim lNext As DateTime = Now.AddMilliseconds(kTick)
        Dim lLine As String = ""
        Do
            Dim b As Integer
            If mIn.TryTake(b, CInt(Math.Max(0, (lNext - Now).TotalMilliseconds))) Then
                If b < 0 Then Exit Do
                Dim c As Char = ChrW(b)
                If lLine = "" AndAlso "GQ12456v".IndexOf(c) >= 0 Then
                    Command(c)
                ElseIf lLine = "" AndAlso c = "I"c Then
                    If mIn.TryTake(b, 1000) AndAlso b >= AscW("1"c) AndAlso b <= AscW("5"c) Then BootLoader(b - AscW("0"c))
                    lNext = Now.AddMilliseconds(kTick)
                ElseIf c = ControlChars.Cr OrElse c = ControlChars.Lf Then
                    If lLine <> "" Then Command(lLine)
                    lLine = ""
                Else
                    lLine &= c
                End If
            End If
            If Now >= lNext Then
                Tick()
                lNext = Now.AddMilliseconds(kTick)
            End If
        Loop
    End Sub

    Private Sub ReadInput()
        Dim lIn As Stream = Console.OpenStandardInput()
        Dim lBuf(255) As Byte
        Do
            Dim n As Integer = lIn.Read(lBuf, 0, lBuf.Length)
            If n <= 0 Then Exit Do
            For i As Integer = 0 To n - 1
                mIn.Add(lBuf(i))
            Next
        Loop
        mIn.Add(-1)
    End Sub

    Private Sub Send(ByVal aLine As String)
        Dim lBytes() As Byte = Text.Encoding.ASCII.GetBytes(aLine & vbCr)
        mOut.Write(lBytes, 0, lBytes.Length)
        mOut.Flush()
    End Sub

    Private Sub Command(ByVal aCmd As String)
        Dim f() As String = aCmd.Split(","c)
        Dim v() As Double = f.Skip(1).Select(Function(s) Num(s)).ToArray()
        Try
            Select Case f(0)
                Case "S1" : mS1 = v : SendB(1)
                Case "S2" : mS2 = v : SendB(2)
                Case "S3" : mS3 = v : SendB(3)
                Case "S4"
                    mS4 = v
                    mLight = v(5)
                    If v(6) = 5 Then mMaxC = 0
                    SendB(4)
                Case "S9"
                    mLight = v(0)
                    mTpCode = CInt(v(5))
                    mLightMode = CInt(v(6))
                    mLedStep = If(mLightMode = 4, 1, 0)
                Case "Sa" : mDb = v.Take(6).ToArray()
                Case "J1" : mJ1 = v
                Case "J2" : mJ2 = v
                Case "J5" : mJ5 = v
                Case "J3", "J4" : Cfm(f(0), CInt(v(0)))
                Case "Sc"                         ' start calibration: Sc,<CO2 gas, 9999 = mid-range point>,<H2O gas>
                    mCalMode = If(v(0) = 9999, 2, 1)
                    If mCalMode = 1 Then mB5(6) = v(0)
                    mB5(7) = v(1)
                    SendB(5)
                    Send("C," & Csv(mFac, "0.0000") & ",1.0000,1.0000,1.0000,1.0000")
                Case "1", "2" : CalResult(CInt(f(0)))
                Case "4"
                    If mCalMode = 1 AndAlso mNewFac IsNot Nothing Then mFac = mNewFac
                    If mCalMode = 2 AndAlso mNewMid > 0 Then mMid = mNewMid
                    EndCal()
                Case "6"
                    mFac = New Double() {1, 1, 1, 1}
                    EndCal()
                Case "5", "Q" : EndCal()
                Case "G" : mCheck = 1
                Case "v" : SendV()
                Case "B"
                    For i As Integer = 1 To 8
                        SendB(i)
                    Next
                Case "St"                         ' clock: St,yyyy,MM,dd,HH,mm,ss
                    mClock = New DateTime(CInt(v(0)), CInt(v(1)), CInt(v(2)), CInt(v(3)), CInt(v(4)), CInt(v(5))) - Now
                    SendB(6)
                Case "Sz"                         ' zero: the drift removed, tenths of umol mol-1, 0.5 per minute since the last
                    Send("Z," & Math.Min(99999, (Now - mLastZero).TotalMinutes * 5).ToString("00000"))
                    mLastZero = Now
                Case "Sd"                         ' diff bal: the CO2 offset between the cells now, tenths
                    Send("Y," & (OffC(mCO2r) * 10).ToString("00000;-0000"))
                Case Else
                    If aCmd.StartsWith("k1") Then KLine(aCmd) Else Send("E0,60")
            End Select
        Catch ex As Exception
            Send("E0,60")
        End Try
    End Sub

    Private Function Num(ByVal aText As String) As Double
        Dim lVal As Double
        If Double.TryParse(aText, lVal) Then Return lVal
        Return 0
    End Function

    Private Function Csv(ByVal aVals As IEnumerable(Of Double), Optional ByVal aFmt As String = "0.####") As String
        Return String.Join(",", aVals.Select(Function(x) x.ToString(aFmt)))
    End Function

    Private Sub SendB(ByVal aType As Integer)
        Dim lVals As String
        Select Case aType
            Case 1 : lVals = Csv({mS1(0), mS1(1), mS1(2), 1, mS1(4)})
            Case 2 : lVals = Csv({mS2(0), If(mS2(0) <> 0, 1, 0), mS2(1), mS2(2), mS2(3), If(mS2(5) <> 0, 1, 0), mS2(5), mS2(6)})
            Case 3 : lVals = Csv(mS3)
            Case 4 : lVals = Csv(mS4)
            Case 5 : lVals = Csv(mB5)
            Case 6 : lVals = (Now + mClock).ToString("yyyy,MM,dd,HH,mm,ss")
            Case 7 : lVals = Csv(mFac.Concat({1.0, 1.0, 1.0, 1.0}), "0.0000")
            Case Else : lVals = String.Format("OK,{0},{1},{2:0.00},{3},30,{4}", 0, 4000, mVer(0), mSN(0), kTick \ 1000)
        End Select
        Send("B" & aType & "," & lVals)
    End Sub

    Private Sub SendV()
        Send("v," & String.Join(",", Enumerable.Range(0, 5).Select(Function(i) mVer(i).ToString("0.00") & "," & mSN(i))))
    End Sub

    ' ---- gas exchange ----

    Private Function Noise(ByVal aScale As Double) As Double
        Return (mRnd.NextDouble() - 0.5) * aScale
    End Function

    Private Function Svp(ByVal aTp As Double) As Double
        Return 6.1078 * Math.Exp(17.27 * aTp / (aTp + 237.3))
    End Function

    ' Light on the leaf: none in the dark, the LED test's steps, else the light set point or daylight when it is 0.
    Private Function ParSource() As Double
        If mDark Then Return 0
        If mLedStep >= 1 AndAlso mLedStep <= 6 Then Return 350 * mLedStep
        Return If(mLight > 0, mLight, kAmbPar)
    End Function

    ' Net assimilation, umol m-2 s-1, at CO2 aC.
    Private Function Photo(ByVal aC As Double) As Double
        Dim lP As Double = ParSource()
        Return 30 * lP / (lP + 400) * aC / (aC + 300) - 1
    End Function

    Private Function FlowMol() As Double
        Return Math.Max(mS4(1), 1) / 60 / 22414
    End Function

    ' The two cells' offsets at a reference level (what diff bal measures); the stored diff bal (Sa) takes them out of M.
    Private Function OffC(ByVal aC As Double) As Double
        Return 0.5 + 0.004 * aC - 0.0000015 * aC * aC
    End Function

    Private Function OffH(ByVal aH As Double) As Double
        Return 0.02 + 0.006 * aH
    End Function

    Private Function CO2d() As Double
        Return -Photo(mCO2r) * mS4(0) * 0.0001 / FlowMol() + OffC(mCO2r) - (mDb(0) + mDb(1) * mCO2r + mDb(2) * mCO2r * mCO2r)
    End Function

    Private Function H2Od() As Double
        Dim lP As Double = ParSource()
        Dim lE As Double = (0.3 + 3 * lP / (lP + 500)) * 0.001
        Return lE * mS4(0) * 0.0001 / FlowMol() * kPatm + OffH(mH2Or) - (mDb(3) + mDb(4) * mH2Or + mDb(5) * mH2Or * mH2Or)
    End Function

    Private Function Tleaf() As Double
        Return mTcuv + ParSource() / 1500
    End Function

    ' One time step: CO2r, H2Or and the cuvette temperature move toward their set points (S4 codes, S9 temperature code).
    Private Sub Tick()
        Dim lCO2 As Double = kAmbCO2
        Select Case CInt(mS4(6))
            Case 2, 4 : lCO2 = mS4(2)
            Case 3 : lCO2 = mS4(2) - CO2d()
            Case 5
                If mMaxC = 0 Then                    ' Max C search: climb 100 a step until the gain in A falls below 0.2
                    Dim lA As Double = Photo(mCO2r)
                    mCO2r += 100
                    If Photo(mCO2r) <= 0 OrElse mCO2r >= mB5(2) Then
                        mMaxC = -1 : mEPending = "51"
                    ElseIf Photo(mCO2r) - lA < 0.2 Then
                        mMaxC = mCO2r : mEPending = "50"
                    End If
                End If
                lCO2 = If(mMaxC = 0, mCO2r, If(mMaxC > 0, mMaxC, kAmbCO2))
        End Select
        Dim lH2O As Double = kAmbH2O
        Select Case CInt(mS4(7))
            Case 1 : lH2O = mS4(3) / 100 * kAmbH2O
            Case 2 : lH2O = mS4(3)
            Case 4 : lH2O = Math.Max(0, Svp(Tleaf()) - mS4(3))
        End Select
        Dim lTp As Double = If((mTpCode = 1 OrElse mTpCode = 3) AndAlso mS4(4) <> 50, mS4(4), kTamb)
        mCO2r = Math.Max(0, mCO2r + (lCO2 - mCO2r) * 0.4 + Noise(0.4))
        mH2Or = Math.Max(0, mH2Or + (lH2O - mH2Or) * 0.4 + Noise(0.04))
        mTcuv += (lTp - mTcuv) * 0.3

        If mCheck > 0 Then
            SendG()
        ElseIf mCalMode > 0 Then
            Dim r() As Double = CalReadings()
            Send(String.Format("C,{0:F1},{1:F1},{2:F1},{3:F1},{4:F1},{5:F1},{6:F0},{7:F0},{8:F1}",
                               r(4), r(0), r(2), mB5(7), r(1), r(3), mS1(2), kPatm, mTcuv))
        Else
            SendM()
        End If
    End Sub

    Private Sub SendM()
        Dim lP As Double = ParSource()
        Dim lRH As Double = (mH2Or + H2Od()) / Svp(mTcuv) * 100
        Dim lStatus As Integer = If(lRH > 75, 80, 0)
        If mLedStep > 6 Then lStatus = If(Math.Abs(kSensParI * mParI - 1) <= 0.2, 64, 65)
        If mLedStep >= 1 AndAlso mLedStep <= 6 Then lStatus = 63 : mLedStep += 1
        Send("M" & N(mCount Mod 1000, 3) & N(kPatm, 4) & N(mS4(1), 3) & N(lRH, 2) & N(mCO2r * 10, 5) & Sg(CO2d() * 10, 5) &
             N(kVolts * 100, 4) & N(mH2Or * 10, 3) & Sg(H2Od() * 100, 5) & N(mTcuv * 10, 3) & N(Tleaf() * 10, 3) &
             N(kTamb * 10, 4) & N(lP * kSensParE * mParE, 4) & N(lP * kSensParI * mParI, 4) & N(mS4(0) * 10, 4) &
             N(mS4(2), 4) & N(mS4(3) * 10, 4) & N(mLight, 4) & N(lStatus, 2) & N(mLightMode, 1) &
             N(mS4(6) * 100 + mS4(7) * 10 + mTpCode, 3) & N(mS1(2), 3))
        mCount += 1
        If mEPending <> "" Then Send("E0," & mEPending)
        mEPending = ""
    End Sub

    ' aVal rounded, zero-padded to aWidth digits (clamped); Sg puts a sign character ("0" or "-") before aWidth - 1 digits.
    Private Function N(ByVal aVal As Double, ByVal aWidth As Integer) As String
        Return CLng(Math.Max(0, Math.Min(aVal, 10 ^ aWidth - 1))).ToString(New String("0"c, aWidth))
    End Function

    Private Function Sg(ByVal aVal As Double, ByVal aWidth As Integer) As String
        Return If(aVal < 0, "-", "0") & N(Math.Abs(aVal), aWidth - 1)
    End Function

    ' ---- calibration ----

    ' The gases read through the current factors: CO2 ref, H2O ref, CO2 an, H2O an, then the CO2 expected (mid point when mid-range).
    Private Function CalReadings() As Double()
        Dim r(4) As Double
        For i As Integer = 0 To 3
            r(i) = mB5(6 + i Mod 2) * mFac(i) * kSens(i) + Noise(If(i Mod 2 = 0, 0.6, 0.04))
        Next
        r(4) = mB5(6)
        If mCalMode = 2 Then
            r(4) = (mB5(0) + mB5(2)) / 2
            r(0) = r(4) * mMid * kSensMid + Noise(0.6)
            r(2) = r(0) + Noise(0.6)
        End If
        Return r
    End Function

    Private Sub SendG()
        Dim r() As Double = CalReadings()
        Send(String.Format("G,{0:F1},{1:F1},{2:F1},{3:F1},{4:F1},{5:F1}", mB5(6), r(0), r(2), If(mCheck <= 10, 99.9, mB5(7)), r(1), r(3)))
        mCheck += 1
    End Sub

    ' After 1 (CO2) or 2 (H2O): the new factors, channel 3 when one falls outside 0.8..1.2 (the screens then abort).
    Private Sub CalResult(ByVal aChannel As Integer)
        If mCalMode = 0 Then Return
        Dim r() As Double = CalReadings()
        If mCalMode = 2 Then
            mNewMid = mMid * r(4) / r(0)
            Send(String.Format("C,{0},{1:F4},{2:F4},1.0000,{3:F1}", If(Math.Abs(mNewMid - 1) > 0.2, 3, 1), mMid, mNewMid, r(4)))
            Return
        End If
        mNewFac = CType(mFac.Clone(), Double())
        For i As Integer = aChannel - 1 To 3 Step 2
            mNewFac(i) = mFac(i) * mB5(6 + i Mod 2) / r(i)
        Next
        If mNewFac.Any(Function(x) Math.Abs(x - 1) > 0.2) Then aChannel = 3
        Send("C," & aChannel & "," & Csv(mNewFac, "0.0000"))
    End Sub

    Private Sub EndCal()
        If mCalMode = 1 Then SendB(7)
        mCalMode = 0 : mCheck = 0 : mNewFac = Nothing : mNewMid = 0
    End Sub

    ' k1 lines: k1<page><register 2><op 2><1><bytes 2>,[data]. Op 02 reads, 01 writes (hex big-endian single); the answer
    ' repeats the command's first 11 characters and gives the data. 4F/4E: PAR factors; 49: CO2 gain, H2O gain, CO2 offset, H2O offset.
    Private Sub KLine(ByVal aLine As String)
        Dim lReg As String = aLine.Substring(3, 2)
        If aLine.Substring(5, 2) = "01" Then
            Dim lBytes() As Byte = Enumerable.Range(0, 4).Select(Function(i) Convert.ToByte(aLine.Substring(11 + 2 * i, 2), 16)).Reverse().ToArray()
            If lReg = "4F" Then mParE = BitConverter.ToSingle(lBytes, 0)
            If lReg = "4E" Then mParI = BitConverter.ToSingle(lBytes, 0)
            Send(aLine)
            Return
        End If
        Dim lData As String
        Select Case lReg
            Case "4F" : lData = HexSingle(mParE)
            Case "4E" : lData = HexSingle(mParI)
            Case "49" : lData = HexSingle(mFac(2) / mFac(0)) & HexSingle(mFac(3) / mFac(1)) & HexSingle(OffC(mCO2r)) & HexSingle(OffH(mH2Or))
            Case Else : lData = New String("0"c, 2 * Convert.ToInt32(aLine.Substring(8, 2), 16))
        End Select
        Send(aLine.Substring(0, 11) & lData)
    End Sub

    Private Function HexSingle(ByVal aVal As Single) As String
        Return String.Concat(BitConverter.GetBytes(aVal).Reverse().Select(Function(b) b.ToString("X2")))
    End Function

    ' ---- fluorescence ----

    ' J3,1 dark, J3,2 light back, J3,3 end of dark adaptation (Fv/Fm); J4: the measurement that BuildJ4Line's list names.
    ' Each measurement sends m1 (the F samples of its pulse) first. Levels: Fo from the J2 gain and level, Fm from the J1
    ' pulse intensity, and at the present PAR Fo', Fm' and Fs (equal to Fo, Fm and Fo in the dark).
    Private Sub Cfm(ByVal aJ As String, ByVal aCmd As Integer)
        Dim lFo As Double = Math.Max(1, 2 * mJ2(0) * mJ2(1))
        Dim lFm As Double = lFo / (1 - 0.83 * Math.Min(1, mJ1(1) / 7000))
        Dim k As Double = ParSource() / (ParSource() + 500)
        Dim lFmP As Double = lFm / (1 + 2 * k), lFoP As Double = lFo / (1 + 0.5 * k)
        Dim lFs As Double = lFoP + (lFmP - lFoP) * 0.7 * k
        If aJ = "J3" Then
            If aCmd = 1 Then mDark = True
            If aCmd = 2 Then mDark = False
            If aCmd = 3 Then
                Trace(lFs, lFmP, mJ1(0))
                Send(String.Format("m2,{0:F0},{1:F0},{2:F0},{3:F3},0", lFs, lFmP, lFmP - lFs, (lFmP - lFs) / lFmP))
                mDark = False
            End If
            Return
        End If
        Dim lPsii As String = String.Format(",{0:F0},{1:F0},{2:F3},{3:F3},{4:F3},{5:F3},0", lFs, lFmP, (lFmP - lFs) / lFmP,
                                            (lFmP - lFs) / (lFmP - lFoP), 1 - (lFmP - lFoP) / (lFm - lFo), (lFm - lFmP) / lFmP)
        Select Case aCmd
            Case 1, 3, 4 : Trace(lFoP, lFoP, mJ1(0)) : Send(String.Format("m7,{0:F0},0", lFoP))
            Case 2, 7, 12 : Trace(lFs, lFs, mJ1(0)) : Send(String.Format("m8,{0:F0},0", lFs))
            Case 5 : Trace(lFs, lFmP, mJ5(0)) : Send("m9" & lPsii)
            Case 10 : Trace(lFs, lFmP, mJ1(0)) : Send("m5" & lPsii)
            Case 13 : Trace(lFs, lFmP, mJ1(0)) : Send("m3" & lPsii)
            Case 6, 11, 14 : Trace(lFoP, lFoP, mJ1(0)) : Send(String.Format("m4,{0:F0},{1:F0},{2:F3},0", lFoP, lFmP - lFoP, (lFmP - lFoP) / lFmP))
            Case 8 : Trace(lFs, lFmP, mJ1(0)) : Send(String.Format("m6,{0:F0},0", lFmP))
        End Select
    End Sub

    ' m1,<n>,<n samples>: F rising from aLo toward aHi during the pulse; at least 10 samples (the m1 parser needs 13 fields).
    Private Sub Trace(ByVal aLo As Double, ByVal aHi As Double, ByVal aCount As Double)
        Dim n As Integer = CInt(Math.Max(10, aCount))
        Send("m1," & n & String.Concat(Enumerable.Range(0, n).Select(Function(i) "," & CInt(aLo + (aHi - aLo) * (1 - Math.Exp(-i / 2.0))))))
    End Sub

    ' ---- bootloader ----

    ' After I1..I5 (console, PLC, air, IRGA, APA). Packets: 01 cmd lenLo lenHi data ckLo ckHi 17, ck = 16-bit sum of cmd..data;
    ' cmd 37 = more row data, 39 = program row (array id, row lo, row hi, last data), 3B = exit. Each is answered
    ' 01 status 00 00 ckLo ckHi 17 (status 0 ok, 1 unknown command, 5 bad checksum). On exit the module's version becomes
    ' the last row's first two bytes (major, hundredths). 5 s without a packet ends the bootloader too, version unchanged.
    Private Sub BootLoader(ByVal aI As Integer)
        Dim lModule As Integer = {0, 0, 2, 1, 3, 4}(aI)
        Dim lRow As New List(Of Byte), lLast() As Byte = Nothing
        Do
            Dim b As Integer
            Do
                b = NextByte()
            Loop Until b = 1 OrElse b < 0
            If b < 0 Then Return
            Dim lPkt As New List(Of Integer) From {NextByte(), NextByte(), NextByte()}
            If lPkt.Contains(-1) Then Return
            For i As Integer = 1 To lPkt(1) + 256 * lPkt(2) + 3
                lPkt.Add(NextByte())
            Next
            If lPkt.Contains(-1) Then Return
            Dim n As Integer = lPkt.Count
            Dim lStatus As Integer = If((lPkt.Take(n - 3).Sum() And &HFFFF) <> lPkt(n - 3) + 256 * lPkt(n - 2) OrElse lPkt(n - 1) <> &H17, 5, 0)
            Dim lData As IEnumerable(Of Byte) = lPkt.Skip(3).Take(n - 6).Select(Function(x) CByte(x))
            If lStatus = 0 Then
                Select Case lPkt(0)
                    Case &H37 : lRow.AddRange(lData)
                    Case &H39 : lRow.AddRange(lData.Skip(3)) : lLast = lRow.ToArray() : lRow.Clear()
                    Case &H3B
                    Case Else : lStatus = 1
                End Select
            End If
            Dim lAns() As Byte = {1, CByte(lStatus), 0, 0, CByte(lStatus), 0, &H17}
            mOut.Write(lAns, 0, lAns.Length)
            mOut.Flush()
            If lStatus = 0 AndAlso lPkt(0) = &H3B Then
                If lLast IsNot Nothing AndAlso lLast.Length >= 2 Then mVer(lModule) = lLast(0) + lLast(1) / 100
                Return
            End If
        Loop
    End Sub

    ' The next input byte; -1 after 5 s of silence or at the end of input (which stays queued for the main loop).
    Private Function NextByte() As Integer
        Dim b As Integer
        If Not mIn.TryTake(b, 5000) Then Return -1
        If b < 0 Then mIn.Add(-1)
        Return b
    End Function

End Module
