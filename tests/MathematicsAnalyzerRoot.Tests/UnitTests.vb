<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests run one at a time because of the assembly attribute above: they open real forms and look
''' them up through Application.OpenForms.
''' </summary>
Public Class UnitTests

    ' U1-U8: the launcher's button opens FormUnit; each tab's label shows the conversion.
    <Fact>
    Public Sub EachTabConvertsThroughTheForm()
        Dim launcher As New MathematicsAnalyzerRoot.MathematicsAnalyzer
        launcher.Show()
        launcher.Button1.PerformClick()
        Dim f = Application.OpenForms.OfType(Of MathematicsAnalyzerRoot.FormUnit)().Single()
        Try
            ' 3 km in miles is 3×0.62137… = 1.86411357. Non-numeric input then makes the label
            ' fall back to 1 km.
            f.TextBox1.Text = "3" : f.ComboBox1.SelectedIndex = 7 : f.ComboBox4.SelectedIndex = 17
            Assert.StartsWith("3 km = 1.86411357", f.Label4.Text)
            Assert.EndsWith(" マイル", f.Label4.Text)
            f.TextBox1.Text = "abc"
            Assert.StartsWith("1 km = 0.6213", f.Label4.Text)

            f.TextBox5.Text = "100" : f.ComboBox17.SelectedIndex = 1 : f.ComboBox18.SelectedIndex = 2
            Assert.Equal("100 C = 212 F", f.Label19.Text)

            f.TextBox6.Text = "1" : f.ComboBox19.SelectedIndex = 2
            Assert.Equal("1 時 = 3600 秒", f.Label23.Text)

            f.TextBox7.Text = "1" : f.ComboBox21.SelectedIndex = 7 : f.ComboBox23.SelectedIndex = 2
            ' 1 km/h = 1000/3600 = 0.2777… m/s, and 1 km/h² = 1000/3600² ≈ 7.716×10⁻⁵. The check
            ' only sees the leading digits.
            Assert.StartsWith("1 km / 時 = 0.2777", f.Label27.Text)

            f.TextBox8.Text = "1" : f.ComboBox27.SelectedIndex = 7 : f.ComboBox29.SelectedIndex = 2
            Assert.StartsWith("1 km / 時^2 = 7.716", f.Label31.Text)
        Finally
            ' Closing in Finally, even after a failed assertion, keeps leftover forms from
            ' breaking the Single lookups in later tests.
            f.Close()
            launcher.Close()
        End Try
    End Sub

End Class

Public Class UnitConvertRules

    Private ReadOnly u As New MathematicsAnalyzerRoot.Unit

    <Fact>
    Public Sub SquareAndCubicMetresTakeThePrefixPerDimension()
        ' The prefix applies once per dimension: 1 km² = 10⁶ m², so 2 km² = 2,000,000, and 1 cm³ =
        ' 10⁻⁶ m³. Litre and are take the prefix only once, so 5 mL = 0.005 L and 1 ka = 1000 a.
        Assert.Equal(2000000.0, u.Convert(Unit.UnitArea.SqureMeter, Unit.Prefix.Kilo, Unit.UnitArea.SqureMeter, Unit.Prefix.One, 2), 6)
        ' Are takes its prefix once.
        Assert.Equal(1000.0, u.Convert(Unit.UnitArea.Are, Unit.Prefix.Kilo, Unit.UnitArea.Are, Unit.Prefix.One, 1), 9)
        Assert.Equal(0.000001, u.Convert(Unit.UnitVolume.CubeMeter, Unit.Prefix.Centi, Unit.UnitVolume.CubeMeter, Unit.Prefix.One, 1), 15)
        Assert.Equal(0.005, u.Convert(Unit.UnitVolume.Litre, Unit.Prefix.Milli, Unit.UnitVolume.Litre, Unit.Prefix.One, 5), 12)
        Assert.Equal(3.305785, u.Convert(Unit.UnitArea.Tsubo, Unit.UnitArea.SqureMeter, 1), 6)
        Assert.Equal(159.0, u.Convert(Unit.UnitVolume.Barrel, Unit.UnitVolume.Litre, 1), 9)
    End Sub

    <Fact>
    Public Sub TemperaturePairsUseTheirOwnZeroPoints()
        ' 212 F is 100 C, which is 373.15 K. 100 C corresponds to 80 on the R scale and back, and
        ' 0 K is -273.15 C.
        Assert.Equal(373.15, u.Convert(Unit.UnitTemperature.F, Unit.UnitTemperature.K, 212), 9)
        Assert.Equal(80.0, u.Convert(Unit.UnitTemperature.C, Unit.UnitTemperature.R, 100), 9)
        Assert.Equal(100.0, u.Convert(Unit.UnitTemperature.R, Unit.UnitTemperature.C, 80), 9)
        Assert.Equal(-273.15, u.Convert(Unit.UnitTemperature.K, Unit.UnitTemperature.C, 0), 9)
    End Sub

End Class
