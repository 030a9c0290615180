''' <summary>
''' Converts quantities between units of length, area, volume, mass, temperature, time, velocity and
''' acceleration, with optional metric prefixes. Each non-temperature unit is tied to a constant
''' giving its size in a base unit: metre, square metre, cubic metre, gram or second. The
''' single-argument Convert overloads look up those constants from the enums. The multi-argument
''' overloads scale a value by the source factor and divide by the target factor, applying prefix
''' factors first. Shorter overloads fill in Prefix.One or the base unit and pass the call on to the
''' full overloads, while temperature uses explicit formulas because its scales have offsets.
''' </summary>
Public Class Unit
    ''' <summary>
    ''' The ordinal position of each member says nothing about its size; Convert(Prefix) maps each
    ''' member to the same-named Double constant declared further down.
    ''' </summary>
    Public Enum Prefix
        Yotta
        Zetta
        Exa
        Peta
        Tera
        Giga
        Mega
        Kilo
        Hecto
        Deca
        One
        Deci
        Centi
        Milli
        Micro
        Nano
        Pico
        Femto
        Atto
        Zepto
        Yocto
    End Enum

    ''' <summary>
    ''' Length factors are metres per unit, so a conversion multiplies by the source factor and
    ''' divides by the target factor.
    ''' </summary>
    Public Const LengthMeter As Double = 1
    Public Const LengthAngstrom As Double = 1.0E-10
    Public Const LengthAstronomicalUnit As Double = 149597870000
    Public Const LengthParsec As Double = 3.0857E+16
    Public Const LengthLightYear As Double = 9.46E+15

    ''' <summary>
    ''' Shaku is 10/33 m, Sun and Bu are each a tenth of the one before, Ken is 6 shaku, Chou is 60
    ''' ken and Ri is 36 chou, e.g. 1.8181... * 60 = 109.09 m.
    ''' </summary>
    Public Const LengthShaku As Double = 0.30303030303030304
    Public Const LengthSun As Double = 0.030303030303030304
    Public Const LengthBu As Double = 0.0030303030303030303
    Public Const LengthKen As Double = 1.8181818181818183
    Public Const LengthChou As Double = 109.0909090909091
    Public Const LengthRi As Double = 3927.2727272727275


    ''' <summary>
    ''' Foot is 12 inches, Yard 3 feet, Chain 22 yards and Mile 1760 yards, so 1760 * 0.9144 =
    ''' 1609.344 m.
    ''' </summary>
    Public Const LengthYard As Double = 0.9144
    Public Const LengthFoot As Double = 0.3048
    Public Const LengthInch As Double = 0.025400000000000002
    Public Const LengthChain As Double = 20.1168
    Public Const LengthMile As Double = 1609.344


    ''' <summary>
    ''' Hiro equals 6 feet (6 * 0.3048 m); Kairi is exactly 1852 m.
    ''' </summary>
    Public Const LengthHiro As Double = 1.8288000000000002
    Public Const LengthKairi As Double = 1852
    ''' <summary>
    ''' Members are not in the same order as the constants, so factors are found only through the
    ''' Select in Convert(UnitLength), never by ordinal.
    ''' </summary>
    Public Enum UnitLength
        Meter
        Angstrom
        AstronomicalUnit
        Parsec
        LightYear

        Shaku
        Sun
        Bu
        Ken
        Ri
        Chou
        Yard
        Foot
        Inch
        Chain
        Mile
        Hiro
        Kairi
    End Enum

    ''' <summary>
    ''' Area factors are square metres per unit; Are and Hectare are 10^2 and 10^4 m².
    ''' </summary>
    Public Const AreaSqureMeter As Double = 1
    Public Const AreaBarn As Double = 1.0E-28
    Public Const AreaAre As Double = 100
    Public Const AreaHectare As Double = 10000
    ''' <summary>
    ''' Bu and Tsubo share one value, the square of LengthKen; Se is 30 tsubo, Tan 10 se and Chou 10
    ''' tan.
    ''' </summary>
    Public Const AreaBu As Double = 3.3057851239669427
    Public Const AreaTsubo As Double = 3.3057851239669427
    Public Const AreaSe As Double = 99.17355371900828
    Public Const AreaTan As Double = 991.7355371900828
    Public Const AreaChou As Double = 9917.355371900829
    ''' <summary>
    ''' Square foot is 0.3048², square inch 0.0254², and acre 43560 square feet.
    ''' </summary>
    Public Const AreaSqureFoot As Double = 0.09290304
    Public Const AreaSqureInch As Double = 0.0006451600000000001
    Public Const AreaSqureMile As Double = 2589988.110336
    Public Const AreaAcre As Double = 4046.8564224000006

    Public Enum UnitArea
        SqureMeter
        Barn
        Are
        Hectare

        Bu
        Tsubo
        Se
        Tan
        Chou

        SqureFoot
        SqureInch
        SqureMile
        Acre
    End Enum


    ''' <summary>
    ''' Volume factors are cubic metres per unit, so Litre is one thousandth.
    ''' </summary>
    Public Const VolumeCubeMeter As Double = 1
    Public Const VolumeLitre As Double = 0.001
    ''' <summary>
    ''' Gou is a tenth of Shou, To ten shou and Koku a hundred shou.
    ''' </summary>
    Public Const VolumeShou As Double = 0.00180391
    Public Const VolumeGou As Double = 0.000180391
    Public Const VolumeTo As Double = 0.0180391
    Public Const VolumeKoku As Double = 0.180391

    Public Const VolumePint As Double = 0.0005683
    Public Const VolumeQuart As Double = 0.001137
    Public Const VolumeGallonEng As Double = 0.0045460000000000006
    Public Const VolumeGallonAm As Double = 0.003785
    Public Const VolumeBushelEng As Double = 0.03635
    Public Const VolumeBushelAm As Double = 0.03524
    Public Const VolumeBarrel As Double = 0.159
    ''' <summary>
    ''' GrossTon is 100 cubic feet, i.e. 100 * 0.3048³ m³.
    ''' </summary>
    Public Const VolumeGrossTon As Double = 2.8316846592000005
    Public Enum UnitVolume
        CubeMeter
        Litre
        Shou
        Gou
        VolumeTo
        Koku
        Pint
        Quart
        GallonEng
        GallonAm
        BushelEng
        BushelAm
        Barrel
        GrossTon
    End Enum

    ''' <summary>
    ''' Mass factors are in grams, not kilograms, so Gram is 1 and Ton is 10^6; Kan is 1000 monme,
    ''' Kin 160 monme and Pound 16 ounces (16 * 28.35 = 453.6).
    ''' </summary>
    Public Const MassGram As Double = 1
    Public Const MassKan As Double = 3750
    Public Const MassMonme As Double = 3.75
    Public Const MassPound As Double = 453.6
    Public Const MassOunce As Double = 28.35
    Public Const MassTonEng As Double = 1016064
    Public Const MassTonAm As Double = 907200
    Public Const MassKin As Double = 600
    Public Const MassKarat As Double = 0.2
    Public Const MassAtomicMass As Double = 1.66053873E-24
    Public Const MassTon As Double = 1000000
    Public Enum UnitMass
        Gram
        AtomicMass
        Ton
        Kan
        Monme
        Pound
        Ounce
        TonEng
        TonAm
        Kin
        Karat
    End Enum

    ''' <summary>
    ''' Temperature units have no factor constants; their conversions are the formulas in
    ''' Convert(UnitTemperature, UnitTemperature, Double).
    ''' </summary>
    Public Enum UnitTemperature
        K
        C
        F
        R
    End Enum

    ''' <summary>
    ''' Time factors are seconds per unit; the year is 365.2422 days of 86400 s.
    ''' </summary>
    Public Const TimeYear As Double = 31556926.080000002
    Public Const TimeDay As Double = 86400
    Public Const TimeHour As Double = 3600
    Public Const TimeMinute As Double = 60
    Public Const TimeSecond As Double = 1
    Public Const TimeMilliSecond As Double = 0.001
    Public Const TimeMicroSecond As Double = 0.000001
    Public Enum UnitTime
        Year
        Day
        Hour
        Minute
        Second
        MilliSecond
        MicroSecond
    End Enum

    ''' <summary>
    ''' Fields declared with Dim in a Structure are public; Prefix scales only Length, and the time
    ''' unit is the denominator in Convert(UnitVelocity).
    ''' </summary>
    Public Structure UnitVelocity
        Dim Length As UnitLength
        Dim Prefix As Prefix
        Dim Time As UnitTime
    End Structure

    ''' <summary>
    ''' Same layout as UnitVelocity, but Convert(UnitAcceleration) divides by the square of the time
    ''' factor; Prefix still scales the length once.
    ''' </summary>
    Public Structure UnitAcceleration
        Dim Length As UnitLength
        Dim Prefix As Prefix
        Dim Time As UnitTime
    End Structure
    ''' <summary>
    ''' Acceleration of one gee in metres per second squared.
    ''' </summary>
    Public Const AccelerationGee As Double = 9.80665

    ''' <summary>
    ''' Prefix factors share their names with the Prefix members; the Select in Convert(Prefix) is
    ''' what links each member to its constant.
    ''' </summary>
    Public Const Yotta As Double = 1.0E+24
    Public Const Zetta As Double = 1.0E+21
    Public Const Exa As Double = 1.0E+18
    Public Const Peta As Double = 1.0E+15
    Public Const Tera As Double = 1.0E+12
    Public Const Giga As Double = 1.0E+9
    Public Const Mega As Double = 1000000
    Public Const Kilo As Double = 1000
    Public Const Hecto As Double = 100
    Public Const Deca As Double = 10
    Public Const One As Double = 1
    Public Const Deci As Double = 0.1
    Public Const Centi As Double = 0.01
    Public Const Milli As Double = 0.001
    Public Const Micro As Double = 0.000001
    Public Const Nano As Double = 1.0E-9
    Public Const Pico As Double = 1.0E-12
    Public Const Femto As Double = 1.0E-15
    Public Const Atto As Double = 1.0E-18
    Public Const Zepto As Double = 1.0E-21
    Public Const Yocto As Double = 1.0E-24


    ''' <summary>
    ''' Applies the prefix ratio first, then the unit ratio. Example: 5 kilo-Meter to Mile gives 5 *
    ''' 1000 / 1 = 5000, then 5000 * 1 / 1609.344 ≈ 3.107.
    ''' </summary>
    Function Convert(ByVal UnitFrom As UnitLength, ByVal PrefixFrom As Prefix, ByVal UnitTo As UnitLength, ByVal PrefixTo As Prefix, ByVal Value As Double) As Double
        Value = Value * Convert(PrefixFrom)
        Value = Value / Convert(PrefixTo)
        Dim a As Double = Convert(UnitFrom)
        Dim b As Double = Convert(UnitTo)
        Return Value * a / b
    End Function
    ''' <summary>
    ''' A prefix is applied once to every unit and once more to the four square units, so on those
    ''' it acts as a squared factor.
    ''' </summary>
    Function Convert(ByVal UnitFrom As UnitArea, ByVal PrefixFrom As Prefix, ByVal UnitTo As UnitArea, ByVal PrefixTo As Prefix, ByVal Value As Double) As Double
        Value = Value * Convert(PrefixFrom)
        Value = Value / Convert(PrefixTo)
        ' With Kilo on SqureMeter, 1 becomes 1000 above and 10^6 here, i.e. (1000 m)²; a prefix on
        ' Are, Hectare, Tsubo and the like stays a single factor.
        If UnitFrom = UnitArea.SqureFoot Or UnitFrom = UnitArea.SqureInch Or UnitFrom = UnitArea.SqureMeter Or UnitFrom = UnitArea.SqureMile Then
            Value = Value * Convert(PrefixFrom)
        End If
        If UnitTo = UnitArea.SqureFoot Or UnitTo = UnitArea.SqureInch Or UnitTo = UnitArea.SqureMeter Or UnitTo = UnitArea.SqureMile Then
            Value = Value / Convert(PrefixTo)
        End If
        Dim a As Double = Convert(UnitFrom)
        Dim b As Double = Convert(UnitTo)
        Return Value * a / b
    End Function
    ''' <summary>
    ''' The prefix is applied once for every unit and twice more for CubeMeter, giving a cubed
    ''' factor there only; Litre and the rest take it once.
    ''' </summary>
    Function Convert(ByVal UnitFrom As UnitVolume, ByVal PrefixFrom As Prefix, ByVal UnitTo As UnitVolume, ByVal PrefixTo As Prefix, ByVal Value As Double) As Double
        Value = Value * Convert(PrefixFrom)
        Value = Value / Convert(PrefixTo)
        ' Centi on CubeMeter gives 0.01 * 0.01² = 10^-6 m³, the same as Milli on Litre gives 0.001
        ' * 0.001.
        If UnitFrom = UnitVolume.CubeMeter Then
            Value = Value * (Convert(PrefixFrom) ^ 2)
        End If
        If UnitTo = UnitVolume.CubeMeter Then
            Value = Value / (Convert(PrefixTo) ^ 2)
        End If
        Dim a As Double = Convert(UnitFrom)
        Dim b As Double = Convert(UnitTo)
        Return Value * a / b
    End Function
    ''' <summary>
    ''' Because the base is the gram, Kilo on Gram yields 1000 and Kilo on Ton yields 10^9 g; the
    ''' prefix is always a single factor.
    ''' </summary>
    Function Convert(ByVal UnitFrom As UnitMass, ByVal PrefixFrom As Prefix, ByVal UnitTo As UnitMass, ByVal PrefixTo As Prefix, ByVal Value As Double) As Double
        Value = Value * Convert(PrefixFrom)
        Value = Value / Convert(PrefixTo)
        Dim a As Double = Convert(UnitFrom)
        Dim b As Double = Convert(UnitTo)
        Return Value * a / b
    End Function
    ''' <summary>
    ''' Each of the sixteen source–target pairs has its own formula; R is a scale whose degree is
    ''' 4/5 of a Celsius degree with the same zero. A value outside the enum matches no case and the
    ''' function returns the Double default 0.
    ''' </summary>
    Function Convert(ByVal UnitFrom As UnitTemperature, ByVal UnitTo As UnitTemperature, ByVal Value As Double) As Double
        Select Case UnitFrom
            Case UnitTemperature.C
                Select Case UnitTo
                    Case UnitTemperature.C
                        Return Value
                    Case UnitTemperature.F
                        ' 100 C gives 9 * 100 / 5 + 32 = 212 F.
                        Return 9 * Value / 5 + 32
                    Case UnitTemperature.K
                        Return Value + 273.15
                    Case UnitTemperature.R
                        Return 4 * Value / 5
                End Select
            Case UnitTemperature.F
                Select Case UnitTo
                    Case UnitTemperature.C
                        Return 5 * (Value - 32) / 9
                    Case UnitTemperature.F
                        Return Value
                    Case UnitTemperature.K
                        ' Goes through Celsius: 212 F gives 5 * 180 / 9 = 100, plus 273.15.
                        Return 5 * (Value - 32) / 9 + 273.15
                    Case UnitTemperature.R
                        Return 4 * (Value - 32) / 9
                End Select
            Case UnitTemperature.K
                Select Case UnitTo
                    Case UnitTemperature.C
                        Return Value - 273.15
                    Case UnitTemperature.F
                        Return 9 * (Value - 273.15) / 5 + 32
                    Case UnitTemperature.K
                        Return Value
                    Case UnitTemperature.R
                        Return 4 * (Value - 273.15) / 5
                End Select
            Case UnitTemperature.R
                Select Case UnitTo
                    Case UnitTemperature.C
                        ' 80 R gives 5 * 80 / 4 = 100 C.
                        Return 5 * Value / 4
                    Case UnitTemperature.F
                        Return 9 * Value / 4 + 32
                    Case UnitTemperature.K
                        Return 5 * Value / 4 + 273.15
                    Case UnitTemperature.R
                        Return Value
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Prefix.One maps to 1, so these overloads run the full conversion with the prefix steps
    ''' leaving the value unchanged.
    ''' </summary>
    Function Convert(ByVal UnitFrom As UnitLength, ByVal UnitTo As UnitLength, ByVal Value As Double) As Double
        Return Convert(UnitFrom, Prefix.One, UnitTo, Prefix.One, Value)
    End Function
    Function Convert(ByVal UnitFrom As UnitArea, ByVal UnitTo As UnitArea, ByVal Value As Double) As Double
        Return Convert(UnitFrom, Prefix.One, UnitTo, Prefix.One, Value)
    End Function
    Function Convert(ByVal UnitFrom As UnitVolume, ByVal UnitTo As UnitVolume, ByVal Value As Double) As Double
        Return Convert(UnitFrom, Prefix.One, UnitTo, Prefix.One, Value)
    End Function
    Function Convert(ByVal UnitFrom As UnitMass, ByVal UnitTo As UnitMass, ByVal Value As Double) As Double
        Return Convert(UnitFrom, Prefix.One, UnitTo, Prefix.One, Value)
    End Function
    ''' <summary>
    ''' Time has no prefix; 2 Hour to Minute gives 2 * 3600 / 60 = 120.
    ''' </summary>
    Function Convert(ByVal UnitFrom As UnitTime, ByVal UnitTo As UnitTime, ByVal Value As Double) As Double
        Dim a As Double = Convert(UnitFrom)
        Dim b As Double = Convert(UnitTo)
        Return Value * a / b
    End Function
    ''' <summary>
    ''' Each side is reduced to metres per second by Convert(UnitVelocity), so 36 with Kilo Meter
    ''' per Hour gives 36 * (1000 / 3600) / 1 = 10 m/s.
    ''' </summary>
    Function Convert(ByVal UnitFrom As UnitVelocity, ByVal UnitTo As UnitVelocity, ByVal Value As Double) As Double
        Dim a As Double = Convert(UnitFrom)
        Dim b As Double = Convert(UnitTo)
        Return Value * a / b
    End Function
    ''' <summary>
    ''' Same ratio pattern as velocity, using the squared-time factors from
    ''' Convert(UnitAcceleration).
    ''' </summary>
    Function Convert(ByVal UnitFrom As UnitAcceleration, ByVal UnitTo As UnitAcceleration, ByVal Value As Double) As Double
        Dim a As Double = Convert(UnitFrom)
        Dim b As Double = Convert(UnitTo)
        Return Value * a / b
    End Function


    ''' <summary>
    ''' Converts a prefixed unit into the unprefixed base unit: metres here, then square metres,
    ''' cubic metres and grams below.
    ''' </summary>
    Function Convert(ByVal Unit As UnitLength, ByVal Prefix As Prefix, ByVal Value As Double) As Double
        Return Convert(Unit, Prefix, UnitLength.Meter, Prefix.One, Value)
    End Function
    Function Convert(ByVal Unit As UnitArea, ByVal Prefix As Prefix, ByVal Value As Double) As Double
        Return Convert(Unit, Prefix, UnitArea.SqureMeter, Prefix.One, Value)
    End Function
    Function Convert(ByVal Unit As UnitVolume, ByVal Prefix As Prefix, ByVal Value As Double) As Double
        Return Convert(Unit, Prefix, UnitVolume.CubeMeter, Prefix.One, Value)
    End Function
    Function Convert(ByVal Unit As UnitMass, ByVal Prefix As Prefix, ByVal Value As Double) As Double
        Return Convert(Unit, Prefix, UnitMass.Gram, Prefix.One, Value)
    End Function
    ''' <summary>
    ''' Converts an unprefixed unit into its base unit, e.g. 3 Foot gives 0.9144 m.
    ''' </summary>
    Function Convert(ByVal Unit As UnitLength, ByVal Value As Double) As Double
        Return Convert(Unit, Prefix.One, UnitLength.Meter, Prefix.One, Value)
    End Function
    Function Convert(ByVal Unit As UnitArea, ByVal Value As Double) As Double
        Return Convert(Unit, Prefix.One, UnitArea.SqureMeter, Prefix.One, Value)
    End Function
    Function Convert(ByVal Unit As UnitVolume, ByVal Value As Double) As Double
        Return Convert(Unit, Prefix.One, UnitVolume.CubeMeter, Prefix.One, Value)
    End Function
    Function Convert(ByVal Unit As UnitMass, ByVal Value As Double) As Double
        Return Convert(Unit, Prefix.One, UnitMass.Gram, Prefix.One, Value)
    End Function
    ''' <summary>
    ''' Converts into seconds through the two-unit time overload.
    ''' </summary>
    Function Convert(ByVal Unit As UnitTime, ByVal Value As Double) As Double
        Return Convert(Unit, UnitTime.Second, Value)
    End Function
    ''' <summary>
    ''' The target is built as unprefixed Meter per Second, whose factor is 1, so the result is in
    ''' metres per second.
    ''' </summary>
    Function Convert(ByVal Unit As UnitVelocity, ByVal Value As Double) As Double
        Return Convert(Unit, New UnitVelocity With {.Length = UnitLength.Meter, .Prefix = Prefix.One, .Time = UnitTime.Second}, Value)
    End Function
    ''' <summary>
    ''' Target is Meter per Second squared, with factor 1.
    ''' </summary>
    Function Convert(ByVal Unit As UnitAcceleration, ByVal Value As Double) As Double
        Return Convert(Unit, New UnitAcceleration With {.Length = UnitLength.Meter, .Prefix = Prefix.One, .Time = UnitTime.Second}, Value)
    End Function

    ''' <summary>
    ''' Returns the metre factor for each of the 18 UnitLength members; the Case order is
    ''' irrelevant. A value outside the enum returns 0.
    ''' </summary>
    Function Convert(ByVal Unit As UnitLength) As Double
        Select Case Unit
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Bu
                Return LengthBu
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Chain
                Return LengthChain
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Chou
                Return LengthChou
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Foot
                Return LengthFoot
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Hiro
                Return LengthHiro
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Inch
                Return LengthInch
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Kairi
                Return LengthKairi
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Ken
                Return LengthKen
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Meter
                Return LengthMeter
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Mile
                Return LengthMile
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Ri
                Return LengthRi
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Shaku
                Return LengthShaku
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Sun
                Return LengthSun
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Yard
                Return LengthYard
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Angstrom
                Return LengthAngstrom
            Case MathematicsAnalyzerRoot.Unit.UnitLength.AstronomicalUnit
                Return LengthAstronomicalUnit
            Case MathematicsAnalyzerRoot.Unit.UnitLength.Parsec
                Return LengthParsec
            Case MathematicsAnalyzerRoot.Unit.UnitLength.LightYear
                Return LengthLightYear
        End Select
    End Function
    ''' <summary>
    ''' Returns square metres per unit for all 13 UnitArea members; prefix handling happens in the
    ''' caller, not here.
    ''' </summary>
    Function Convert(ByVal Unit As UnitArea) As Double
        Select Case Unit
            Case MathematicsAnalyzerRoot.Unit.UnitArea.Acre
                Return AreaAcre
            Case MathematicsAnalyzerRoot.Unit.UnitArea.Bu
                Return AreaBu
            Case MathematicsAnalyzerRoot.Unit.UnitArea.Chou
                Return AreaChou
            Case MathematicsAnalyzerRoot.Unit.UnitArea.Se
                Return AreaSe
            Case MathematicsAnalyzerRoot.Unit.UnitArea.SqureFoot
                Return AreaSqureFoot
            Case MathematicsAnalyzerRoot.Unit.UnitArea.SqureInch
                Return AreaSqureInch
            Case MathematicsAnalyzerRoot.Unit.UnitArea.SqureMeter
                Return AreaSqureMeter
            Case MathematicsAnalyzerRoot.Unit.UnitArea.SqureMile
                Return AreaSqureMile
            Case MathematicsAnalyzerRoot.Unit.UnitArea.Tan
                Return AreaTan
            Case MathematicsAnalyzerRoot.Unit.UnitArea.Tsubo
                Return AreaTsubo
            Case MathematicsAnalyzerRoot.Unit.UnitArea.Barn
                Return AreaBarn
            Case MathematicsAnalyzerRoot.Unit.UnitArea.Are
                Return AreaAre
            Case MathematicsAnalyzerRoot.Unit.UnitArea.Hectare
                Return AreaHectare
        End Select
    End Function
    ''' <summary>
    ''' Returns cubic metres per unit for all 14 UnitVolume members; the member named VolumeTo maps
    ''' to the constant VolumeTo.
    ''' </summary>
    Function Convert(ByVal Unit As UnitVolume) As Double
        Select Case Unit
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.Barrel
                Return VolumeBarrel
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.BushelAm
                Return VolumeBushelAm
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.BushelEng
                Return VolumeBushelEng
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.CubeMeter
                Return VolumeCubeMeter
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.GallonAm
                Return VolumeGallonAm
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.GallonEng
                Return VolumeGallonEng
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.Gou
                Return VolumeGou
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.GrossTon
                Return VolumeGrossTon
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.Koku
                Return VolumeKoku
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.Pint
                Return VolumePint
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.Quart
                Return VolumeQuart
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.Shou
                Return VolumeShou
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.VolumeTo
                Return VolumeTo
            Case MathematicsAnalyzerRoot.Unit.UnitVolume.Litre
                Return VolumeLitre
        End Select
    End Function
    ''' <summary>
    ''' Returns grams per unit for all 11 UnitMass members.
    ''' </summary>
    Function Convert(ByVal Unit As UnitMass) As Double
        Select Case Unit
            Case MathematicsAnalyzerRoot.Unit.UnitMass.Gram
                Return MassGram
            Case MathematicsAnalyzerRoot.Unit.UnitMass.Kan
                Return MassKan
            Case MathematicsAnalyzerRoot.Unit.UnitMass.Karat
                Return MassKarat
            Case MathematicsAnalyzerRoot.Unit.UnitMass.Kin
                Return MassKin
            Case MathematicsAnalyzerRoot.Unit.UnitMass.Monme
                Return MassMonme
            Case MathematicsAnalyzerRoot.Unit.UnitMass.Ounce
                Return MassOunce
            Case MathematicsAnalyzerRoot.Unit.UnitMass.Pound
                Return MassPound
            Case MathematicsAnalyzerRoot.Unit.UnitMass.TonAm
                Return MassTonAm
            Case MathematicsAnalyzerRoot.Unit.UnitMass.TonEng
                Return MassTonEng
            Case MathematicsAnalyzerRoot.Unit.UnitMass.Ton
                Return MassTon
            Case MathematicsAnalyzerRoot.Unit.UnitMass.AtomicMass
                Return MassAtomicMass
        End Select
    End Function
    ''' <summary>
    ''' Returns seconds per unit for all 7 UnitTime members.
    ''' </summary>
    Function Convert(ByVal Unit As UnitTime) As Double
        Select Case Unit
            Case MathematicsAnalyzerRoot.Unit.UnitTime.Day
                Return TimeDay
            Case MathematicsAnalyzerRoot.Unit.UnitTime.Hour
                Return TimeHour
            Case MathematicsAnalyzerRoot.Unit.UnitTime.MicroSecond
                Return TimeMicroSecond
            Case MathematicsAnalyzerRoot.Unit.UnitTime.MilliSecond
                Return TimeMilliSecond
            Case MathematicsAnalyzerRoot.Unit.UnitTime.Minute
                Return TimeMinute
            Case MathematicsAnalyzerRoot.Unit.UnitTime.Second
                Return TimeSecond
            Case MathematicsAnalyzerRoot.Unit.UnitTime.Year
                Return TimeYear
        End Select
    End Function
    ''' <summary>
    ''' The factor is metres per second: Kilo, Meter, Hour gives 1000 * 1 / 3600 ≈ 0.2778.
    ''' </summary>
    Function Convert(ByVal Unit As UnitVelocity) As Double
        Return Convert(Unit.Prefix) * Convert(Unit.Length) / Convert(Unit.Time)
    End Function
    ''' <summary>
    ''' The time factor is squared: Kilo, Meter, Hour gives 1000 / 3600² ≈ 7.716e-5 m/s².
    ''' </summary>
    Function Convert(ByVal Unit As UnitAcceleration) As Double
        Return Convert(Unit.Prefix) * Convert(Unit.Length) / (Convert(Unit.Time) ^ 2)
    End Function

    ''' <summary>
    ''' Maps each of the 21 Prefix members to its power-of-ten constant; One maps to 1, which the
    ''' unprefixed overloads rely on.
    ''' </summary>
    Function Convert(ByVal Prefix As Prefix) As Double
        Select Case Prefix
            Case Prefix.Atto
                Return Atto
            Case Prefix.Centi
                Return Centi
            Case Prefix.Deca
                Return Deca
            Case Prefix.Deci
                Return Deci
            Case Prefix.Exa
                Return Exa
            Case Prefix.Femto
                Return Femto
            Case Prefix.Giga
                Return Giga
            Case Prefix.Hecto
                Return Hecto
            Case Prefix.Kilo
                Return Kilo
            Case Prefix.Mega
                Return Mega
            Case Prefix.Micro
                Return Micro
            Case Prefix.Milli
                Return Milli
            Case Prefix.Nano
                Return Nano
            Case Prefix.One
                Return One
            Case Prefix.Peta
                Return Peta
            Case Prefix.Pico
                Return Pico
            Case Prefix.Tera
                Return Tera
            Case Prefix.Yocto
                Return Yocto
            Case Prefix.Yotta
                Return Yotta
            Case Prefix.Zepto
                Return Zepto
            Case Prefix.Zetta
                Return Zetta
        End Select
    End Function
    ''' <summary>
    ''' Takes two raw factors in the same base unit and rescales the value by their ratio, e.g.
    ''' factors 1000 and 1 turn 2 into 2000.
    ''' </summary>
    Function Convert(ByVal UnitFrom As Double, ByVal UnitTo As Double, ByVal Value As Double) As Double
        Return Value * UnitFrom / UnitTo
    End Function
End Class
