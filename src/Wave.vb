Option Strict On

Public Class Wave
    ''' <summary>位相速度[m/s]</summary>
    Public C As Double
    ''' <summary>波長[m]</summary>
    Public L As Double
    ''' <summary>周期[s]</summary>
    Public T As Double

    Public d As Double
    ''' <summary>入力波の波高１[m]</summary>
    Public H1 As Double
    ''' <summary>入力周期[s]</summary>
    Public T1 As Double
    ''' <summary>入力波の波高２[m]</summary>
    Public H2 As Double
    ''' <summary>入力周期[s]</summary>
    Public T2 As Double
    ''' <summary>格子幅[m]</summary>
    Public ep As Double

    ''' <summary>時刻[s]</summary>
    Public time As Double

    Public retZ As Double

    Public x As Double

    Public retPos As Point
    Public pt As Point
    Public Vector As Point
    Public Cpt As Point
    Public Ipos As Point


    Public Sub Soliton(ByVal H As Double, ByVal d As Double)

        ' d and H must be positive; e.g. H=1, d=10 gives eps=0.1.
        Dim eps As Double = H / d
        Dim g As Double = 9.81 'm/s^2

        'ソリトンの特性値計算
        C = (1.0 + eps / 2.0 - 0.15 * eps * eps) * Math.Sqrt(g * d)
        L = 3.8 * d * Math.Sqrt(d / (3.0 * H))
        ' Uses the linear speed sqrt(g*d), not C.
        T = L / Math.Sqrt(g * d)


    End Sub

    Public Sub GetZ(ByVal C As Double, ByVal H As Double, ByVal d As Double, ByVal x As Integer, ByVal y As Integer, ByVal omega As Double, ByVal time As Double)
        Dim eps As Double = H / d
        Dim xt As Double
        Dim coshSig As Double
        Dim sechSig As Double
        ' omega is in radians.
        xt = (x * Math.Cos(omega) + y * Math.Sin(omega))
        ' xt + C*time puts the crest at xt = -C*time, so the wave travels opposite to the omega
        ' direction.
        coshSig = Math.Cosh(Math.Sqrt(3 * H / 4 / (d * d * d)) * (1 - 0.625 * eps) * (xt + C * time))
        sechSig = 1.0 / coshSig
        ' At the crest sech is 1, so retZ equals H; elsewhere the eps term lowers the profile.
        retZ = sechSig * sechSig * (1.0 - 3 * eps / 4 * (1.0 - sechSig * sechSig)) * H
    End Sub

End Class
