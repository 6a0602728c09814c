Public Class WaveTests
    <Fact>
    Public Sub SolitonGivesSpeedLengthAndPeriodOfTheFormulas()
        ' H=2, d=10: eps=0.2, sqrt(9.81*10)=9.904544
        ' C=(1+0.1-0.006)*9.904544, L=3.8*10*sqrt(10/(3*2)), T=L/9.904544
        Dim wave As New Wave
        wave.Soliton(2.0, 10.0)
        Assert.Equal(10.835572, wave.C, 0.000001)
        Assert.Equal(49.057789, wave.L, 0.000001)
        Assert.Equal(4.953059, wave.T, 0.000001)
    End Sub

    <Fact>
    Public Sub GetZPeaksAtTheCrestWhichMovesWithTime()
        Dim wave As New Wave
        wave.GetZ(10.0, 1.0, 10.0, 0, 0, 0.0, 0.0)
        Assert.Equal(1.0, wave.retZ, 9)
        wave.GetZ(10.0, 1.0, 10.0, -20, 0, 0.0, 0.0)
        Dim away = wave.retZ
        Assert.InRange(away, 0.0, 0.9)
        ' After 2 s at C=10 the crest stands at x=-20 and the origin has dropped.
        wave.GetZ(10.0, 1.0, 10.0, -20, 0, 0.0, 2.0)
        Assert.Equal(1.0, wave.retZ, 9)
        wave.GetZ(10.0, 1.0, 10.0, 0, 0, 0.0, 2.0)
        Assert.Equal(away, wave.retZ, 9)
    End Sub
End Class
