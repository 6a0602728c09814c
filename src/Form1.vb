''' <summary>
''' Draws a perspective wire view of a water surface onto PictureBox1, using up to five waves and
''' the settings read from the form's text boxes. Both drawing handlers parse the inputs and copy
''' each wave's L, C and T values from one Wave object. They then sample GetZ over a grid of points
''' XStep by YStep pixels apart, rotate each point by the horizontal and zenith angles, and divide
''' by its depth to get screen coordinates. Finally they join grid neighbours according to LineType.
''' Each wave after the first starts only once time passes the sum of the earlier waves' Ttt values;
''' Button1 draws time 0, while Button2 redraws every 500 ms with time advancing. The animation
''' counter lets a click on any of the three buttons end a running Button2 loop, and all handlers
''' share the Graphics in g.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Drawing surface for PictureBox1, shared by every handler; Button1 and Button2 dispose and
    ''' replace it on each click, and Button6 and the animation loop clear it.
    ''' </summary>
    Dim g As Graphics
    Dim pen As New Pen(Color.Blue)
    Private brush As New SolidBrush(Color.Black)
    ''' <summary>
    ''' i and j are form-level, so both draw handlers share them; Button2 only yields at its Await,
    ''' after all its loops have finished, so a click cannot change them in the middle of a frame.
    ''' </summary>
    Dim i, j, type As Integer
    Dim x, y, z As Double
    Dim Xe, Ye, Ze As Double   '旋轉後座標
    Dim a, b, c, d As Double
    Dim xx, yy As Double
    Dim Sx0, Sy0, Sx, Sy As Integer  '顯示座標(作圖用，與實際座標不同)
    Dim STheta, CTheta As Double
    Dim ix, iy As Integer
    Dim R As Double
    Dim Dummy As Double
    Dim NN As Integer
    ''' <summary>
    ''' Every GetZ height is multiplied by this before projection, so a height of 0.5 is drawn as 5
    ''' units of lift.
    ''' </summary>
    Dim ratio As Double = 10
    ''' <summary>Counts the starts of 波動顯示 and the clicks that end it; a running animation stops once this moves on.</summary>
    Dim animation As Integer
    ''' <summary>
    ''' Time passed to GetZ, shared by both draw handlers: Button1 sets it to 0, and Button2 steps
    ''' it by Ttt1/8 per frame and wraps it back to 0.
    ''' </summary>
    Dim time As Double
    Dim retZ As Double
    Dim SinTheta, CosTheta, SinPhi, CosPhi As Double

    Private Sub Form_Load() Handles MyBase.Load
        ' A Graphics from CreateGraphics paints straight onto the control and keeps nothing, so
        ' whatever is drawn disappears when the picture box repaints.
        g = PictureBox1.CreateGraphics
    End Sub
    '按下按鈕後，執行下列動作 主程式
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim baX, baY, bbX, bbY As Integer
        ' Moving the counter on makes a running Button2 loop exit at its next check, which comes
        ' before it would draw with the g replaced below.
        animation += 1
        ' A fresh Graphics is taken on each click, and the old one is disposed first so that only
        ' one is held.
        g.Dispose()
        g = PictureBox1.CreateGraphics
        'XStep:x方向間隔(m) YStep:y方向間隔(m) Le:視點距離(m) Ls:觀察距離(m) Sita:入射角(+逆時針)
        'Theta:水平角 Phi:天頂角 LineType:(1:波峰線 2:波向線 3:網格線)
        Dim XStep, YStep, Le, Ls As Integer
        Dim Sita, Theta, Phi, LineType, WaterDepth, H1, H2, H3, H4, H5 As Double
        Dim Lam1, Cel1, Ttt1, Lam2, Cel2, Ttt2, Lam3, Cel3, Ttt3 As Double
        Dim Lam4, Cel4, Ttt4, Lam5, Cel5, Ttt5 As Double
        ' Integer.Parse and Double.Parse throw FormatException on blank or non-numeric text, so
        ' nothing is drawn until every box holds a number; Button6 leaves the depth and the
        ' heights blank.
        XStep = Integer.Parse(Xdis.Text)  '讀入x方向間隔
        YStep = Integer.Parse(Ydis.Text)  '讀入y方向間隔
        Le = Integer.Parse(Lee.Text)  '讀入視點距離
        Ls = Integer.Parse(Lss.Text)  '讀入透視距離
        Sita = Double.Parse(Incident.Text)  '讀入波入射角
        Theta = Double.Parse(Thetaa.Text)  '讀入水平角
        Phi = Double.Parse(Phii.Text)  '讀入天頂角
        LineType = Double.Parse(Wtype.Text)  '讀入波形表示種類(1:波峰線 2:波向線 3:網格線)
        WaterDepth = Double.Parse(Depth.Text)    '讀入水深
        H1 = Double.Parse(Wheight1.Text) '讀入波浪1波高
        H2 = Double.Parse(Wheight2.Text) '讀入波浪2波高
        H3 = Double.Parse(Wheight3.Text) '讀入波浪3波高
        H4 = Double.Parse(Wheight4.Text) '讀入波浪4波高
        H5 = Double.Parse(Wheight5.Text) '讀入波浪5波高

        ' One Wave object serves all five waves, and each Soliton call is followed at once by
        ' copying its L, C and T into that wave's own locals.
        Dim waveCalc As New Wave
        Call waveCalc.Soliton(H1, WaterDepth)  '求波形1
        Lam1 = waveCalc.L
        Cel1 = waveCalc.C
        Ttt1 = waveCalc.T

        Call waveCalc.Soliton(H2, WaterDepth)  '求波形2
        Lam2 = waveCalc.L
        Cel2 = waveCalc.C
        Ttt2 = waveCalc.T

        Call waveCalc.Soliton(H3, WaterDepth)  '求波形3
        Lam3 = waveCalc.L
        Cel3 = waveCalc.C
        Ttt3 = waveCalc.T

        Call waveCalc.Soliton(H4, WaterDepth)  '求波形4
        Lam4 = waveCalc.L
        Cel4 = waveCalc.C
        Ttt4 = waveCalc.T

        Call waveCalc.Soliton(H5, WaterDepth)  '求波形5
        Lam5 = waveCalc.L
        Cel5 = waveCalc.C
        Ttt5 = waveCalc.T

        Theta = Math.PI * Theta / 180.0      '角度轉徑度
        Phi = Math.PI * Phi / 180.0      '角度轉徑度
        Sita = Math.PI * Sita / 180.0     '角度轉徑度
        'wid:顯示幕的寬度 hgh:顯示幕的高度
        Dim hgh As Integer
        Dim wid As Integer
        hgh = PictureBox1.Height
        wid = PictureBox1.Width
        'Sx0 Sy0: 旋轉用原點(原點設在視窗/2的位置) Sx Sy: 顯示座標(作圖用，與實際座標不同)
        Sx0 = PictureBox1.Width / 2 : Sy0 = PictureBox1.Height / 2
        '計算旋轉矩陣
        SinTheta = Math.Sin(Theta) : SinPhi = Math.Sin(Phi)
        CosTheta = Math.Cos(Theta) : CosPhi = Math.Cos(Phi)
        ' Sin(-Theta) and Cos(-Theta) equal -SinTheta and CosTheta; they turn the flat grid before
        ' the Theta and Phi rotation below is applied.
        STheta = Math.Sin(-Theta) : CTheta = Math.Cos(-Theta)
        '網格個數
        Dim xxx As Integer   'x方向網格數
        Dim yyy As Integer   'y方向網格數
        ' The quotient is rounded into an Integer: a width of 402 with an XStep of 5 gives 80.4,
        ' stored as 80. An XStep of 0 makes the quotient infinite, and the conversion throws
        ' OverflowException.
        xxx = wid / XStep
        yyy = hgh / YStep
        ' The extra slot holds the last column: for width 400 and XStep 5, ix runs up to 400, so i
        ' reaches 1 + 400/5 = 81 while xxx is 80. Index 0 is never filled.
        Dim scrX(xxx + 1, yyy + 1) As Integer  'X顯示坐標
        Dim scrY(xxx + 1, yyy + 1) As Integer  'Y顯示坐標
        Dim sxx(xxx * yyy) As Integer    '前面網格坐標X
        Dim syy(xxx * yyy) As Integer    '前面網格坐標Y
        ' Button1 draws only this instant, so when Ttt1 is positive only wave 1 passes the entry
        ' tests below.
        time = 0.0
        Dim timee1 = Ttt1 / 8.0  '將週期分成8份避免迴圈時間過長

        For ix = 0 To wid Step XStep
            ' ix is always a multiple of XStep, so i counts columns exactly from 1: ix 0 gives 1,
            ' and ix 10 with an XStep of 5 gives 3.
            i = 1 + ix / XStep
            x = wid / 2 - ix
            For iy = 0 To hgh Step YStep
                j = 1 + iy / YStep
                y = hgh / 2 - iy
                Dim retZ1, retZ2, retZ3, retZ4, retZ5 As Double
                retZ1 = 0
                ' GetZ receives the negated pixel offsets and Sita in radians, and its result is
                ' read from waveCalc.retZ straight after the call.
                Call waveCalc.GetZ(Cel1, H1, WaterDepth, -ix, -iy, Sita, time)  '求第一波形時的波高
                retZ1 = waveCalc.retZ * ratio '波高對水深放大倍數ratio倍
                retZ2 = 0
                ' Each later wave starts once time passes the sum of the earlier Ttt values and
                ' runs on its own clock from that point: with Ttt1 = 6 and Ttt2 = 4, at time 7
                ' wave 2 gets 1 and wave 3 stays 0.
                If time >= Ttt1 Then
                    Call waveCalc.GetZ(Cel2, H2, WaterDepth, -ix, -iy, Sita, time - Ttt1)  '求第二波形時的波高
                    retZ2 = waveCalc.retZ * ratio '波高對水深放大倍數ratio倍
                End If
                retZ3 = 0
                If time >= Ttt1 + Ttt2 Then
                    Call waveCalc.GetZ(Cel3, H3, WaterDepth, -ix, -iy, Sita, time - Ttt1 - Ttt2)  '求第三波形時的波高
                    retZ3 = waveCalc.retZ * ratio '波高對水深放大倍數ratio倍
                End If
                retZ4 = 0
                If time >= Ttt1 + Ttt2 + Ttt3 Then
                    Call waveCalc.GetZ(Cel4, H4, WaterDepth, -ix, -iy, Sita, time - Ttt1 - Ttt2 - Ttt3)  '求第四波波高
                    retZ4 = waveCalc.retZ * ratio '波高對水深放大倍數ratio倍
                End If
                retZ5 = 0
                If time >= Ttt1 + Ttt2 + Ttt3 + Ttt4 Then
                    Call waveCalc.GetZ(Cel5, H5, WaterDepth, -ix, -iy, Sita, time - Ttt1 - Ttt2 - Ttt3 - Ttt4)  '求第五波形時的波高
                    retZ5 = waveCalc.retZ * ratio '波高對水深放大倍數ratio倍
                End If
                retZ = retZ1 + retZ2 + retZ3 + retZ4 + retZ5
                'xx , yy 旋轉後的座標(與原座標仍同一平面Z=0)
                'Xe , Ye , Ze 將原座標與上面之座標旋轉Phi Theta後新的空間座標
                xx = -(ix * CTheta - iy * STheta) : yy = -(ix * STheta + iy * CTheta)
                Xe = -xx * SinTheta + yy * CosTheta
                Ye = -xx * CosTheta * CosPhi - yy * SinTheta * CosPhi + retZ * SinPhi
                ' The corner ix = iy = 0 with retZ 0 gives Xe = Ye = 0 and Ze = Le, so it lands
                ' exactly on Sx0, Sy0 at the centre of the picture. For the same Xe and Ye and a
                ' positive Ze, a larger Ze puts the point nearer the centre after the division.
                Ze = -xx * CosTheta * SinPhi - yy * SinTheta * SinPhi - retZ * CosPhi + Le  '調整視點使波動明顯
                '求顯示座標Sx Sy
                Sx = Sx0 + Ls * Xe / Ze : Sy = Sy0 - Ls * Ye / Ze
                'i, j陣列為網格數，scrX, scrY陣列是與i,j對應的座標數
                scrX(i, j) = Sx : scrY(i, j) = Sy
            Next 'iy 
        Next 'ix

        pen.Color = Color.Blue
        '以前後兩個網格連線(假設同時顯示前後排波形)
        For i = 1 To xxx - 1  'xxx:x方向網格數
            ' The outline comes first: the rows at j = yyy and j = 1 are joined across columns 1
            ' to xxx, without the visibility test.
            baX = scrX(i, yyy) : baY = scrY(i, yyy)
            bbX = scrX(i + 1, yyy) : bbY = scrY(i + 1, yyy)
            g.DrawLine(pen, baX, baY, bbX, bbY)

            baX = scrX(i, 1) : baY = scrY(i, 1)
            bbX = scrX(i + 1, 1) : bbY = scrY(i + 1, 1)
            g.DrawLine(pen, baX, baY, bbX, bbY)
        Next i

        '以左右兩個網格連線(假設同時顯示前後排波形)
        For j = 1 To yyy - 1
            ' Next, the columns at i = xxx and i = 1 are joined down rows 1 to yyy, which closes
            ' the outline.
            baX = scrX(xxx, j) : baY = scrY(xxx, j)
            bbX = scrX(xxx, j + 1) : bbY = scrY(xxx, j + 1)
            g.DrawLine(pen, baX, baY, bbX, bbY)

            baX = scrX(1, j) : baY = scrY(1, j)
            bbX = scrX(1, j + 1) : bbY = scrY(1, j + 1)
            g.DrawLine(pen, baX, baY, bbX, bbY)
        Next j

        ' The marks start at 0 and at the picture height; while the height is positive, any bbY is
        ' either below the height or above 0, so the first segment of every line is always drawn.
        For i = 0 To xxx * yyy
            sxx(i) = 0
            syy(i) = PictureBox1.Height
        Next i

        '前後兩個網格連線
        pen.Color = Color.Blue
        'type=1波峰線
        If LineType = 1 Then
            ' LineType 1 walks each column i down its rows, joining (i, j) to (i, j + 1), and
            ' keeps that column's mark in syy(i) and sxx(i).
            For i = 1 To xxx  'xxx:x方向網格數
                For j = 1 To yyy - 1
                    baX = scrX(i, j) : baY = scrY(i, j)
                    bbX = scrX(i, j + 1) : bbY = scrY(i, j + 1)
                    ' Both marks are set to the last drawn end, so after the first segment the
                    ' test fails only when bbY equals that value: with a last drawn bbY of 120, a
                    ' next end at 120 is skipped and one at 121 is drawn.
                    If bbY < syy(i) Or bbY > sxx(i) Then
                        syy(i) = bbY : sxx(i) = bbY
                        g.DrawLine(pen, baX, baY, bbX, bbY)
                    End If
                Next 'j
            Next 'i
        End If


        'type=2.水向線
        If LineType = 2 Then
            ' LineType 2 walks each row j across its columns, joining (i, j) to (i + 1, j), with
            ' the marks indexed by row.
            For j = 1 To yyy  'yyy:y方向網格數
                For i = 1 To xxx - 1
                    baX = scrX(i, j) : baY = scrY(i, j)
                    bbX = scrX(i + 1, j) : bbY = scrY(i + 1, j)
                    If bbY < syy(j) Or bbY > sxx(j) Then
                        syy(j) = bbY : sxx(j) = bbY
                        g.DrawLine(pen, baX, baY, bbX, bbY)
                    End If
                Next 'i
            Next 'j
        End If


        'type=3網格線
        If LineType = 3 Then
            ' LineType 3 runs both passes without resetting the marks between them, so the row
            ' pass at index j starts from whatever the column pass left at that index.
            For i = 1 To xxx  'xxx:x方向網格數
                For j = 1 To yyy - 1
                    baX = scrX(i, j) : baY = scrY(i, j)
                    bbX = scrX(i, j + 1) : bbY = scrY(i, j + 1)
                    If bbY < syy(i) Or bbY > sxx(i) Then
                        syy(i) = bbY : sxx(i) = bbY
                        g.DrawLine(pen, baX, baY, bbX, bbY)
                    End If
                Next 'j
            Next 'i

            For j = 1 To yyy  'yyy:y方向網格數
                For i = 1 To xxx - 1
                    baX = scrX(i, j) : baY = scrY(i, j)
                    bbX = scrX(i + 1, j) : bbY = scrY(i + 1, j)
                    If bbY < syy(j) Or bbY > sxx(j) Then
                        syy(j) = bbY : sxx(j) = bbY
                        g.DrawLine(pen, baX, baY, bbX, bbY)
                    End If
                Next 'i
            Next 'j
        End If

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Ends any running animation and wipes the picture, then refills the inputs. The depth and
        ' the five heights are set to a blank, which Double.Parse rejects, so new values must be
        ' typed before the next draw.
        animation += 1
        g.Clear(SystemColors.Control)
        Depth.Text = " "
        Wheight1.Text = " "
        Wheight2.Text = " "
        Wheight3.Text = " "
        Wheight4.Text = " "
        Wheight5.Text = " "
        ' Defaults: 5-pixel grid steps, angles of 25 and 20 degrees, Le 1200, Ls 900, incidence 0
        ' and line type 1.
        Xdis.Text = "5"
        Ydis.Text = "5"
        Thetaa.Text = "25"
        Phii.Text = "20"
        Lee.Text = "1200"
        Lss.Text = "900"
        Incident.Text = "0"
        Wtype.Text = "1"
    End Sub

    '波動連續顯示
    Private Async Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim baX, baY, bbX, bbY As Integer
        animation += 1
        g.Dispose()
        g = PictureBox1.CreateGraphics
        'XStep:x方向間隔(m) YStep:y方向間隔(m) Le:視點距離(m) Ls:觀察距離(m) Sita:入射角(+逆時針)
        'Theta:水平角 Phi:天頂角 LineType:(1:波峰線 2:波向線 3:網格線)
        Dim XStep, YStep, Le, Ls As Integer
        Dim Sita, Theta, Phi, LineType, WaterDepth, H1, H2, H3, H4, H5 As Double
        Dim Lam1, Cel1, Ttt1, Lam2, Cel2, Ttt2, Lam3, Cel3, Ttt3 As Double
        Dim Lam4, Cel4, Ttt4, Lam5, Cel5, Ttt5 As Double
        XStep = Integer.Parse(Xdis.Text)  '讀入x方向間隔
        YStep = Integer.Parse(Ydis.Text)  '讀入y方向間隔
        Le = Integer.Parse(Lee.Text)  '讀入視點距離
        Ls = Integer.Parse(Lss.Text)  '讀入透視距離
        Sita = Double.Parse(Incident.Text)  '讀入波入射角
        Theta = Double.Parse(Thetaa.Text)  '讀入水平角
        Phi = Double.Parse(Phii.Text)  '讀入天頂角
        LineType = Double.Parse(Wtype.Text)  '讀入波形表示種類(1:波峰線 2:波向線 3:網格線)
        WaterDepth = Double.Parse(Depth.Text)    '讀入水深
        H1 = Double.Parse(Wheight1.Text) '讀入波浪1波高
        H2 = Double.Parse(Wheight2.Text) '讀入波浪2波高
        H3 = Double.Parse(Wheight3.Text) '讀入波浪3波高
        H4 = Double.Parse(Wheight4.Text) '讀入波浪4波高
        H5 = Double.Parse(Wheight5.Text) '讀入波浪5波高

        ' From here to the loop the setup matches Button1 and runs only once, so the wave values
        ' and projection terms stay fixed for every frame.
        Dim waveCalc As New Wave
        Call waveCalc.Soliton(H1, WaterDepth)  '求波形1
        Lam1 = waveCalc.L
        Cel1 = waveCalc.C
        Ttt1 = waveCalc.T

        Call waveCalc.Soliton(H2, WaterDepth)  '求波形2
        Lam2 = waveCalc.L
        Cel2 = waveCalc.C
        Ttt2 = waveCalc.T

        Call waveCalc.Soliton(H3, WaterDepth)  '求波形3
        Lam3 = waveCalc.L
        Cel3 = waveCalc.C
        Ttt3 = waveCalc.T

        Call waveCalc.Soliton(H4, WaterDepth)  '求波形4
        Lam4 = waveCalc.L
        Cel4 = waveCalc.C
        Ttt4 = waveCalc.T

        Call waveCalc.Soliton(H5, WaterDepth)  '求波形5
        Lam5 = waveCalc.L
        Cel5 = waveCalc.C
        Ttt5 = waveCalc.T

        Theta = Math.PI * Theta / 180.0      '角度轉徑度
        Phi = Math.PI * Phi / 180.0      '角度轉徑度
        Sita = Math.PI * Sita / 180.0     '角度轉徑度
        'wid:顯示幕的寬度 hgh:顯示幕的高度
        Dim hgh As Integer
        Dim wid As Integer
        hgh = PictureBox1.Height
        wid = PictureBox1.Width
        'Sx0 Sy0: 旋轉用原點(原點設在視窗/2的位置) Sx Sy: 顯示座標(作圖用，與實際座標不同)
        Sx0 = PictureBox1.Width / 2 : Sy0 = PictureBox1.Height / 2
        '計算旋轉矩陣
        SinTheta = Math.Sin(Theta) : SinPhi = Math.Sin(Phi)
        CosTheta = Math.Cos(Theta) : CosPhi = Math.Cos(Phi)
        STheta = Math.Sin(-Theta) : CTheta = Math.Cos(-Theta)
        '網格個數
        Dim xxx As Integer   'x方向網格數
        Dim yyy As Integer   'y方向網格數
        xxx = wid / XStep
        yyy = hgh / YStep
        Dim scrX(xxx + 1, yyy + 1) As Integer  'X顯示坐標
        Dim scrY(xxx + 1, yyy + 1) As Integer  'Y顯示坐標
        Dim sxx(xxx * yyy) As Integer    '前面網格坐標X
        Dim syy(xxx * yyy) As Integer    '前面網格坐標Y
        time = 0.0
        Dim timee1 = Ttt1 / 8.0  '將週期分成8份避免迴圈時間過長
        ' The loop ends when the form is gone or another click moves animation on; time wraps at
        ' the restart rule at the bottom.
        Dim thisAnimation = animation
        ' Each pass recomputes every grid point at the current time and redraws the whole picture.
        Do

            For ix = 0 To wid Step XStep
                i = 1 + ix / XStep
                x = wid / 2 - ix
                For iy = 0 To hgh Step YStep
                    j = 1 + iy / YStep
                    y = hgh / 2 - iy
                    Dim retZ1, retZ2, retZ3, retZ4, retZ5 As Double
                    retZ1 = 0
                    Call waveCalc.GetZ(Cel1, H1, WaterDepth, -ix, -iy, Sita, time)  '求第一波形時的波高
                    retZ1 = waveCalc.retZ * ratio '波高對水深放大倍數ratio倍
                    retZ2 = 0
                    If time >= Ttt1 Then
                        Call waveCalc.GetZ(Cel2, H2, WaterDepth, -ix, -iy, Sita, time - Ttt1)  '求第二波形時的波高
                        retZ2 = waveCalc.retZ * ratio '波高對水深放大倍數ratio倍
                    End If
                    retZ3 = 0
                    If time >= Ttt1 + Ttt2 Then
                        Call waveCalc.GetZ(Cel3, H3, WaterDepth, -ix, -iy, Sita, time - Ttt1 - Ttt2)  '求第三波形時的波高
                        retZ3 = waveCalc.retZ * ratio '波高對水深放大倍數ratio倍
                    End If
                    retZ4 = 0
                    If time >= Ttt1 + Ttt2 + Ttt3 Then
                        Call waveCalc.GetZ(Cel4, H4, WaterDepth, -ix, -iy, Sita, time - Ttt1 - Ttt2 - Ttt3)  '求第四波波高
                        retZ4 = waveCalc.retZ * ratio '波高對水深放大倍數ratio倍
                    End If
                    retZ5 = 0
                    If time >= Ttt1 + Ttt2 + Ttt3 + Ttt4 Then
                        Call waveCalc.GetZ(Cel5, H5, WaterDepth, -ix, -iy, Sita, time - Ttt1 - Ttt2 - Ttt3 - Ttt4)  '求第五波形時的波高
                        retZ5 = waveCalc.retZ * ratio '波高對水深放大倍數ratio倍
                    End If
                    retZ = retZ1 + retZ2 + retZ3 + retZ4 + retZ5
                    'xx , yy 旋轉後的座標(與原座標仍同一平面Z=0)
                    'Xe , Ye , Ze 將原座標與上面之座標旋轉Phi Theta後新的空間座標
                    xx = -(ix * CTheta - iy * STheta) : yy = -(ix * STheta + iy * CTheta)
                    Xe = -xx * SinTheta + yy * CosTheta
                    Ye = -xx * CosTheta * CosPhi - yy * SinTheta * CosPhi + retZ * SinPhi
                    Ze = -xx * CosTheta * SinPhi - yy * SinTheta * SinPhi - retZ * CosPhi + Le  '調整視點使波動明顯
                    '求顯示座標Sx Sy
                    Sx = Sx0 + Ls * Xe / Ze : Sy = Sy0 - Ls * Ye / Ze
                    'i, j陣列為網格數，scrX, scrY陣列是與i,j對應的座標數
                    scrX(i, j) = Sx : scrY(i, j) = Sy
                Next 'iy 
            Next 'ix

            pen.Color = Color.Blue
            '以前後兩個網格連線(假設同時顯示前後排波形)
            For i = 1 To xxx - 1  'xxx:x方向網格數
                baX = scrX(i, yyy) : baY = scrY(i, yyy)
                bbX = scrX(i + 1, yyy) : bbY = scrY(i + 1, yyy)
                g.DrawLine(pen, baX, baY, bbX, bbY)

                baX = scrX(i, 1) : baY = scrY(i, 1)
                bbX = scrX(i + 1, 1) : bbY = scrY(i + 1, 1)
                g.DrawLine(pen, baX, baY, bbX, bbY)
            Next i

            '以左右兩個網格連線(假設同時顯示前後排波形)
            For j = 1 To yyy - 1
                baX = scrX(xxx, j) : baY = scrY(xxx, j)
                bbX = scrX(xxx, j + 1) : bbY = scrY(xxx, j + 1)
                g.DrawLine(pen, baX, baY, bbX, bbY)

                baX = scrX(1, j) : baY = scrY(1, j)
                bbX = scrX(1, j + 1) : bbY = scrY(1, j + 1)
                g.DrawLine(pen, baX, baY, bbX, bbY)
            Next j

            ' The marks are reset on every frame, so the visibility state of one frame never
            ' carries into the next.
            For i = 0 To xxx * yyy
                sxx(i) = 0
                syy(i) = PictureBox1.Height
            Next i

            '前後兩個網格連線
            pen.Color = Color.Blue
            'type=1波峰線
            If LineType = 1 Then
                For i = 1 To xxx  'xxx:x方向網格數
                    For j = 1 To yyy - 1
                        baX = scrX(i, j) : baY = scrY(i, j)
                        bbX = scrX(i, j + 1) : bbY = scrY(i, j + 1)
                        ' The segment is drawn when its end bbY lies above the syy mark or below
                        ' the sxx mark kept for grid line i.
                        If bbY < syy(i) Or bbY > sxx(i) Then
                            syy(i) = bbY : sxx(i) = bbY
                            g.DrawLine(pen, baX, baY, bbX, bbY)
                        End If
                    Next 'j
                Next 'i
            End If


            'type=2.水向線
            If LineType = 2 Then
                For j = 1 To yyy  'yyy:y方向網格數
                    For i = 1 To xxx - 1
                        baX = scrX(i, j) : baY = scrY(i, j)
                        bbX = scrX(i + 1, j) : bbY = scrY(i + 1, j)
                        If bbY < syy(j) Or bbY > sxx(j) Then
                            syy(j) = bbY : sxx(j) = bbY
                            g.DrawLine(pen, baX, baY, bbX, bbY)
                        End If
                    Next 'i
                Next 'j
            End If


            'type=3網格線
            If LineType = 3 Then
                For i = 1 To xxx  'xxx:x方向網格數
                    For j = 1 To yyy - 1
                        baX = scrX(i, j) : baY = scrY(i, j)
                        bbX = scrX(i, j + 1) : bbY = scrY(i, j + 1)
                        If bbY < syy(i) Or bbY > sxx(i) Then
                            syy(i) = bbY : sxx(i) = bbY
                            g.DrawLine(pen, baX, baY, bbX, bbY)
                        End If
                    Next 'j
                Next 'i

                For j = 1 To yyy  'yyy:y方向網格數
                    For i = 1 To xxx - 1
                        baX = scrX(i, j) : baY = scrY(i, j)
                        bbX = scrX(i + 1, j) : bbY = scrY(i + 1, j)
                        If bbY < syy(j) Or bbY > sxx(j) Then
                            syy(j) = bbY : sxx(j) = bbY
                            g.DrawLine(pen, baX, baY, bbX, bbY)
                        End If
                    Next 'i
                Next 'j
            End If

            ' The await hands the UI thread back for half a second, so other clicks are handled
            ' here; after it resumes, nothing is drawn before the check below.
            Await Task.Delay(500)
            ' IsDisposed covers the form being closed during the wait; either way of leaving the
            ' loop leaves the last frame on screen.
            If thisAnimation <> animation Or IsDisposed Then Exit Do
            g.Clear(SystemColors.Control)
            ' With Ttt1 to Ttt5 all equal to 8, the step is 1 and the restart limit is 47: frames
            ' run at times 0 to 47, and the step to 48 sends time back to 0.
            time += timee1
            ' Restart rule: time returns to 0 once it comes within 1 of 2*T1+T2+T3+T4+T5 or passes
            ' it. That is the start of wave 5, plus T5, plus one more T1.
            If time > 2 * Ttt1 + Ttt2 + Ttt3 + Ttt4 + Ttt5 - 1 Then time = 0
        Loop

    End Sub

End Class
