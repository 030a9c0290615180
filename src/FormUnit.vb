''' <summary>
''' Builds a unit-conversion window with eight independent panels: length, area, volume, mass,
''' temperature, time, speed and acceleration. Each panel's handler runs when its text box or any of
''' its combo boxes changes. It reads the typed value, maps each combo's selected index to a prefix
''' or unit enum plus a display suffix, calls the matching Unit.Convert overload on a fresh Unit,
''' and writes a "value unit = result unit" line to that panel's label. Window_Load seeds the combo
''' selections, and those assignments themselves trigger the handlers. The panels share no state;
''' every input is read back from the controls on each call.
''' </summary>
Public Class FormUnit

    ''' <summary>
    ''' Sets each combo box to its starting selection. Assigning SelectedIndex raises
    ''' SelectedIndexChanged when the index actually changes, so each assignment here reruns that
    ''' panel's Calc handler. Only the run after a group's last combo is set sees the complete
    ''' defaults, and that run fills the panel's label during Load.
    ''' </summary>
    Private Sub Window_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Length panel. Index 10 in a prefix list maps to Prefix.One, which adds no prefix text,
        ' and index 0 in a unit list maps to Meter, so the default converts metres to metres. Each
        ' index must be below the combo's item count, or the assignment throws
        ' ArgumentOutOfRangeException.
        ComboBox1.SelectedIndex = 10
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 10
        ComboBox4.SelectedIndex = 0

        ' Area panel follows the same pattern: no prefix and index 0, SqureMeter, on both sides.
        ComboBox5.SelectedIndex = 10
        ComboBox6.SelectedIndex = 0
        ComboBox7.SelectedIndex = 10
        ComboBox8.SelectedIndex = 0

        ' Volume panel: no prefix and index 0, CubeMeter, on both sides.
        ComboBox9.SelectedIndex = 10
        ComboBox10.SelectedIndex = 0
        ComboBox11.SelectedIndex = 10
        ComboBox12.SelectedIndex = 0

        ' Mass panel: no prefix and index 0, Gram, on both sides. The value 10 matters only in the
        ' prefix lists; in ComboBox16 index 10 would select Karat instead.
        ComboBox13.SelectedIndex = 10
        ComboBox14.SelectedIndex = 0
        ComboBox15.SelectedIndex = 10
        ComboBox16.SelectedIndex = 0

        ' Temperature panel has no prefix lists. Index 0 is K in both CalcTemp selects.
        ComboBox17.SelectedIndex = 0
        ComboBox18.SelectedIndex = 0

        ' Time panel: index 4 maps to Second in CalcTime, so the default converts seconds to
        ' seconds.
        ComboBox19.SelectedIndex = 4
        ComboBox20.SelectedIndex = 4

        ' Speed panel has three combos per side, in the order prefix, length and time. The values
        ' 10, 0 and 4 give plain metres per second on both sides.
        ComboBox21.SelectedIndex = 10
        ComboBox22.SelectedIndex = 0
        ComboBox23.SelectedIndex = 4
        ComboBox24.SelectedIndex = 10
        ComboBox25.SelectedIndex = 0
        ComboBox26.SelectedIndex = 4

        ' Acceleration panel mirrors the speed panel's defaults, giving metres per second squared
        ' on both sides.
        ComboBox27.SelectedIndex = 10
        ComboBox28.SelectedIndex = 0
        ComboBox29.SelectedIndex = 4
        ComboBox30.SelectedIndex = 10
        ComboBox31.SelectedIndex = 0
        ComboBox32.SelectedIndex = 4
    End Sub

    ''' <summary>
    ''' Recomputes the length line. It is wired to all four length combos and TextBox1, so each
    ''' keystroke or selection change reruns the whole conversion. sender and e are not read.
    ''' ComboBox1 and ComboBox3 choose the source and target prefixes, and ComboBox2 and ComboBox4
    ''' choose the units.
    ''' </summary>
    Private Sub CalcLength(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, TextBox1.TextChanged
        ' A new Unit is created on each call, so nothing from an earlier conversion is kept.
        Dim myUnit As New Unit
        Dim src As String = ""
        Dim dest As String = ""
        Dim from As Unit.UnitLength
        Dim toUnit As Unit.UnitLength
        Dim srcp As Unit.Prefix
        Dim destp As Unit.Prefix
        Dim srcval As Double
        Dim destval As Double

        Try
            ' Implicit String-to-Double conversion, parsed with the current culture. Empty text, a
            ' lone minus sign or any other unparsable text throws, and the Catch replaces it with
            ' 1.0. Partial typing therefore still produces a result line instead of an error.
            srcval = TextBox1.Text
        Catch ex As Exception
            srcval = 1.0
        End Try

        ' The label starts from the parsed number, not the raw text. After a failed parse it shows
        ' 1 rather than what was typed: typing "abc" with the default selections displays "1 m =
        ' ...".
        src = srcval & " "

        ' Maps the prefix list by position. Indexes 0 to 20 run from Yotta down to Yocto, with 10
        ' as Prefix.One, so ComboBox1's item order must match these cases. If SelectedIndex is -1
        ' or above 20, no case runs, srcp keeps its default zero value and no prefix text is
        ' added.
        Select Case ComboBox1.SelectedIndex
            Case 0 : srcp = Unit.Prefix.Yotta : src &= "Y"
            Case 1 : srcp = Unit.Prefix.Zetta : src &= "Z"
            Case 2 : srcp = Unit.Prefix.Exa : src &= "E"
            Case 3 : srcp = Unit.Prefix.Peta : src &= "P"
            Case 4 : srcp = Unit.Prefix.Tera : src &= "T"
            Case 5 : srcp = Unit.Prefix.Giga : src &= "G"
            Case 6 : srcp = Unit.Prefix.Mega : src &= "M"
            Case 7 : srcp = Unit.Prefix.Kilo : src &= "k"
            Case 8 : srcp = Unit.Prefix.Hecto : src &= "h"
            ' Deca is the only two-letter prefix symbol; with Meter it yields "dam".
            Case 9 : srcp = Unit.Prefix.Deca : src &= "da"
            ' Prefix.One appends an empty string, so an unprefixed unit shows only its symbol: 5
            ' with Meter gives "5 m".
            Case 10 : srcp = Unit.Prefix.One : src &= ""
            Case 11 : srcp = Unit.Prefix.Deci : src &= "d"
            Case 12 : srcp = Unit.Prefix.Centi : src &= "c"
            Case 13 : srcp = Unit.Prefix.Milli : src &= "m"
            Case 14 : srcp = Unit.Prefix.Micro : src &= "μ"
            Case 15 : srcp = Unit.Prefix.Nano : src &= "n"
            Case 16 : srcp = Unit.Prefix.Pico : src &= "p"
            Case 17 : srcp = Unit.Prefix.Femto : src &= "f"
            Case 18 : srcp = Unit.Prefix.Atto : src &= "a"
            Case 19 : srcp = Unit.Prefix.Zepto : src &= "z"
            Case 20 : srcp = Unit.Prefix.Yocto : src &= "y"
        End Select

        ' Appends the unit name directly after the prefix letter, giving text such as "km" or
        ' "k光年". Non-metric units are shown by their Japanese names. An index outside 0 to 17
        ' leaves from at its enum default and appends nothing.
        Select Case ComboBox2.SelectedIndex
            Case 0 : from = Unit.UnitLength.Meter : src &= "m"
            Case 1 : from = Unit.UnitLength.Angstrom : src &= "オングストローム"
            Case 2 : from = Unit.UnitLength.AstronomicalUnit : src &= "天文単位"
            Case 3 : from = Unit.UnitLength.Parsec : src &= "パーセク"
            Case 4 : from = Unit.UnitLength.LightYear : src &= "光年"
            Case 5 : from = Unit.UnitLength.Shaku : src &= "尺"
            Case 6 : from = Unit.UnitLength.Sun : src &= "寸"
            Case 7 : from = Unit.UnitLength.Bu : src &= "分"
            Case 8 : from = Unit.UnitLength.Ken : src &= "間"
            Case 9 : from = Unit.UnitLength.Ri : src &= "里"
            Case 10 : from = Unit.UnitLength.Chou : src &= "町"
            Case 11 : from = Unit.UnitLength.Hiro : src &= "尋"
            Case 12 : from = Unit.UnitLength.Kairi : src &= "海里"
            Case 13 : from = Unit.UnitLength.Yard : src &= "ヤード"
            Case 14 : from = Unit.UnitLength.Foot : src &= "フート(フィート)"
            Case 15 : from = Unit.UnitLength.Inch : src &= "インチ"
            Case 16 : from = Unit.UnitLength.Chain : src &= "チェーン"
            Case 17 : from = Unit.UnitLength.Mile : src &= "マイル"
        End Select

        ' Target prefix. This select starts the target text, so it assigns dest rather than
        ' appending; the unit select below then appends to it.
        Select Case ComboBox3.SelectedIndex
            Case 0 : destp = Unit.Prefix.Yotta : dest = "Y"
            Case 1 : destp = Unit.Prefix.Zetta : dest = "Z"
            Case 2 : destp = Unit.Prefix.Exa : dest = "E"
            Case 3 : destp = Unit.Prefix.Peta : dest = "P"
            Case 4 : destp = Unit.Prefix.Tera : dest = "T"
            Case 5 : destp = Unit.Prefix.Giga : dest = "G"
            Case 6 : destp = Unit.Prefix.Mega : dest = "M"
            Case 7 : destp = Unit.Prefix.Kilo : dest = "k"
            Case 8 : destp = Unit.Prefix.Hecto : dest = "h"
            Case 9 : destp = Unit.Prefix.Deca : dest = "da"
            Case 10 : destp = Unit.Prefix.One : dest = ""
            Case 11 : destp = Unit.Prefix.Deci : dest = "d"
            Case 12 : destp = Unit.Prefix.Centi : dest = "c"
            Case 13 : destp = Unit.Prefix.Milli : dest = "m"
            Case 14 : destp = Unit.Prefix.Micro : dest = "μ"
            Case 15 : destp = Unit.Prefix.Nano : dest = "n"
            Case 16 : destp = Unit.Prefix.Pico : dest = "p"
            Case 17 : destp = Unit.Prefix.Femto : dest = "f"
            Case 18 : destp = Unit.Prefix.Atto : dest = "a"
            Case 19 : destp = Unit.Prefix.Zepto : dest = "z"
            Case 20 : destp = Unit.Prefix.Yocto : dest = "y"
        End Select

        ' Target unit, with the same 18 cases as ComboBox2, so both combos must hold the same
        ' items in the same order.
        Select Case ComboBox4.SelectedIndex
            Case 0 : toUnit = Unit.UnitLength.Meter : dest &= "m"
            Case 1 : toUnit = Unit.UnitLength.Angstrom : dest &= "オングストローム"
            Case 2 : toUnit = Unit.UnitLength.AstronomicalUnit : dest &= "天文単位"
            Case 3 : toUnit = Unit.UnitLength.Parsec : dest &= "パーセク"
            Case 4 : toUnit = Unit.UnitLength.LightYear : dest &= "光年"
            Case 5 : toUnit = Unit.UnitLength.Shaku : dest &= "尺"
            Case 6 : toUnit = Unit.UnitLength.Sun : dest &= "寸"
            Case 7 : toUnit = Unit.UnitLength.Bu : dest &= "分"
            Case 8 : toUnit = Unit.UnitLength.Ken : dest &= "間"
            Case 9 : toUnit = Unit.UnitLength.Ri : dest &= "里"
            Case 10 : toUnit = Unit.UnitLength.Chou : dest &= "町"
            Case 11 : toUnit = Unit.UnitLength.Hiro : dest &= "尋"
            Case 12 : toUnit = Unit.UnitLength.Kairi : dest &= "海里"
            Case 13 : toUnit = Unit.UnitLength.Yard : dest &= "ヤード"
            Case 14 : toUnit = Unit.UnitLength.Foot : dest &= "フート(フィート)"
            Case 15 : toUnit = Unit.UnitLength.Inch : dest &= "インチ"
            Case 16 : toUnit = Unit.UnitLength.Chain : dest &= "チェーン"
            Case 17 : toUnit = Unit.UnitLength.Mile : dest &= "マイル"
        End Select

        ' Length, area, volume and mass pass the prefixes as separate arguments. Temperature and
        ' time pass none. Speed and acceleration carry the prefix inside the from and toUnit
        ' values.
        destval = myUnit.Convert(from, srcp, toUnit, destp, srcval)
        ' The result is turned into text with default Double formatting. Very large or very small
        ' results, which wide prefix gaps easily produce, appear in exponent form such as 1E-24.
        src &= " = " & destval
        ' The finished text has the form "<value> <prefix><unit> = <result> <prefix><unit>". For 2
        ' with Kilo and Meter converted to no prefix and Meter, it reads "2 km = <result> m".
        src &= " " & dest
        ' Label4 is the only output; nothing is returned or stored.
        Label4.Text = src
    End Sub

    ''' <summary>
    ''' Recomputes the area line from TextBox2 and ComboBox5 to ComboBox8 and writes it to Label7.
    ''' It follows the same steps as CalcLength: parse with a 1.0 fallback, map two prefix and two
    ''' unit selections, then call the prefixed Convert overload.
    ''' </summary>
    Private Sub CalcArea(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged, ComboBox6.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox8.SelectedIndexChanged, TextBox2.TextChanged
        Dim myUnit As New Unit
        Dim src As String = ""
        Dim dest As String = ""
        Dim from As Unit.UnitArea
        Dim toUnit As Unit.UnitArea
        Dim srcp As Unit.Prefix
        Dim destp As Unit.Prefix
        Dim srcval As Double
        Dim destval As Double

        Try
            ' Empty or unparsable text throws here and becomes 1.0, as in CalcLength.
            srcval = TextBox2.Text
        Catch ex As Exception
            srcval = 1.0
        End Try

        src = srcval & " "

        ' Same 21-entry prefix mapping as the length panel. The prefix goes to Convert as its own
        ' argument, while the label simply prints it before the unit symbol, as in "km^2".
        Select Case ComboBox5.SelectedIndex
            Case 0 : srcp = Unit.Prefix.Yotta : src &= "Y"
            Case 1 : srcp = Unit.Prefix.Zetta : src &= "Z"
            Case 2 : srcp = Unit.Prefix.Exa : src &= "E"
            Case 3 : srcp = Unit.Prefix.Peta : src &= "P"
            Case 4 : srcp = Unit.Prefix.Tera : src &= "T"
            Case 5 : srcp = Unit.Prefix.Giga : src &= "G"
            Case 6 : srcp = Unit.Prefix.Mega : src &= "M"
            Case 7 : srcp = Unit.Prefix.Kilo : src &= "k"
            Case 8 : srcp = Unit.Prefix.Hecto : src &= "h"
            Case 9 : srcp = Unit.Prefix.Deca : src &= "da"
            Case 10 : srcp = Unit.Prefix.One : src &= ""
            Case 11 : srcp = Unit.Prefix.Deci : src &= "d"
            Case 12 : srcp = Unit.Prefix.Centi : src &= "c"
            Case 13 : srcp = Unit.Prefix.Milli : src &= "m"
            Case 14 : srcp = Unit.Prefix.Micro : src &= "μ"
            Case 15 : srcp = Unit.Prefix.Nano : src &= "n"
            Case 16 : srcp = Unit.Prefix.Pico : src &= "p"
            Case 17 : srcp = Unit.Prefix.Femto : src &= "f"
            Case 18 : srcp = Unit.Prefix.Atto : src &= "a"
            Case 19 : srcp = Unit.Prefix.Zepto : src &= "z"
            Case 20 : srcp = Unit.Prefix.Yocto : src &= "y"
        End Select

        ' Area units occupy indexes 0 to 12. SqureMeter, SqureFoot, SqureInch and SqureMile are
        ' shown as symbols with ^2, and the others by name.
        Select Case ComboBox6.SelectedIndex
            Case 0 : from = Unit.UnitArea.SqureMeter : src &= "m^2"
            Case 1 : from = Unit.UnitArea.Barn : src &= "バーン"
            Case 2 : from = Unit.UnitArea.Are : src &= "アール"
            Case 3 : from = Unit.UnitArea.Hectare : src &= "ヘクタール"
            Case 4 : from = Unit.UnitArea.Bu : src &= "分"
            Case 5 : from = Unit.UnitArea.Tsubo : src &= "坪"
            Case 6 : from = Unit.UnitArea.Se : src &= "畝"
            Case 7 : from = Unit.UnitArea.Tan : src &= "段(反)"
            Case 8 : from = Unit.UnitArea.Chou : src &= "町"
            Case 9 : from = Unit.UnitArea.SqureFoot : src &= "foot^2"
            Case 10 : from = Unit.UnitArea.SqureInch : src &= "inch^2"
            Case 11 : from = Unit.UnitArea.SqureMile : src &= "mile^2"
            Case 12 : from = Unit.UnitArea.Acre : src &= "エーカー"
        End Select

        ' Target prefix for the area panel. dest is assigned here, which starts the target text
        ' afresh.
        Select Case ComboBox7.SelectedIndex
            Case 0 : destp = Unit.Prefix.Yotta : dest = "Y"
            Case 1 : destp = Unit.Prefix.Zetta : dest = "Z"
            Case 2 : destp = Unit.Prefix.Exa : dest = "E"
            Case 3 : destp = Unit.Prefix.Peta : dest = "P"
            Case 4 : destp = Unit.Prefix.Tera : dest = "T"
            Case 5 : destp = Unit.Prefix.Giga : dest = "G"
            Case 6 : destp = Unit.Prefix.Mega : dest = "M"
            Case 7 : destp = Unit.Prefix.Kilo : dest = "k"
            Case 8 : destp = Unit.Prefix.Hecto : dest = "h"
            Case 9 : destp = Unit.Prefix.Deca : dest = "da"
            Case 10 : destp = Unit.Prefix.One : dest = ""
            Case 11 : destp = Unit.Prefix.Deci : dest = "d"
            Case 12 : destp = Unit.Prefix.Centi : dest = "c"
            Case 13 : destp = Unit.Prefix.Milli : dest = "m"
            Case 14 : destp = Unit.Prefix.Micro : dest = "μ"
            Case 15 : destp = Unit.Prefix.Nano : dest = "n"
            Case 16 : destp = Unit.Prefix.Pico : dest = "p"
            Case 17 : destp = Unit.Prefix.Femto : dest = "f"
            Case 18 : destp = Unit.Prefix.Atto : dest = "a"
            Case 19 : destp = Unit.Prefix.Zepto : dest = "z"
            Case 20 : destp = Unit.Prefix.Yocto : dest = "y"
        End Select

        ' Target area unit list, which must match ComboBox6's order case for case.
        Select Case ComboBox8.SelectedIndex
            Case 0 : toUnit = Unit.UnitArea.SqureMeter : dest &= "m^2"
            Case 1 : toUnit = Unit.UnitArea.Barn : dest &= "バーン"
            Case 2 : toUnit = Unit.UnitArea.Are : dest &= "アール"
            Case 3 : toUnit = Unit.UnitArea.Hectare : dest &= "ヘクタール"
            Case 4 : toUnit = Unit.UnitArea.Bu : dest &= "分"
            Case 5 : toUnit = Unit.UnitArea.Tsubo : dest &= "坪"
            Case 6 : toUnit = Unit.UnitArea.Se : dest &= "畝"
            Case 7 : toUnit = Unit.UnitArea.Tan : dest &= "段(反)"
            Case 8 : toUnit = Unit.UnitArea.Chou : dest &= "町"
            Case 9 : toUnit = Unit.UnitArea.SqureFoot : dest &= "foot^2"
            Case 10 : toUnit = Unit.UnitArea.SqureInch : dest &= "inch^2"
            Case 11 : toUnit = Unit.UnitArea.SqureMile : dest &= "mile^2"
            Case 12 : toUnit = Unit.UnitArea.Acre : dest &= "エーカー"
        End Select

        ' Arguments follow the order shared by the prefixed panels: source unit, source prefix,
        ' target unit, target prefix, value.
        destval = myUnit.Convert(from, srcp, toUnit, destp, srcval)
        src &= " = " & destval
        src &= " " & dest
        ' Label7 receives the finished area line.
        Label7.Text = src
    End Sub

    ''' <summary>
    ''' Volume conversion from TextBox3 and ComboBox9 to ComboBox12, written to Label11 using the
    ''' CalcLength steps.
    ''' </summary>
    Private Sub CalcVolume(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged, ComboBox10.SelectedIndexChanged, ComboBox11.SelectedIndexChanged, ComboBox12.SelectedIndexChanged, TextBox3.TextChanged
        Dim myUnit As New Unit
        Dim src As String = ""
        Dim dest As String = ""
        Dim from As Unit.UnitVolume
        Dim toUnit As Unit.UnitVolume
        Dim srcp As Unit.Prefix
        Dim destp As Unit.Prefix
        Dim srcval As Double
        Dim destval As Double

        Try
            ' Unparsable text falls back to 1.0 through the Catch below.
            srcval = TextBox3.Text
        Catch ex As Exception
            srcval = 1.0
        End Try

        src = srcval & " "

        ' Prefix indexes 0 to 20, as in the other panels. With CubeMeter the label prints text
        ' such as "km^3".
        Select Case ComboBox9.SelectedIndex
            Case 0 : srcp = Unit.Prefix.Yotta : src &= "Y"
            Case 1 : srcp = Unit.Prefix.Zetta : src &= "Z"
            Case 2 : srcp = Unit.Prefix.Exa : src &= "E"
            Case 3 : srcp = Unit.Prefix.Peta : src &= "P"
            Case 4 : srcp = Unit.Prefix.Tera : src &= "T"
            Case 5 : srcp = Unit.Prefix.Giga : src &= "G"
            Case 6 : srcp = Unit.Prefix.Mega : src &= "M"
            Case 7 : srcp = Unit.Prefix.Kilo : src &= "k"
            Case 8 : srcp = Unit.Prefix.Hecto : src &= "h"
            Case 9 : srcp = Unit.Prefix.Deca : src &= "da"
            Case 10 : srcp = Unit.Prefix.One : src &= ""
            Case 11 : srcp = Unit.Prefix.Deci : src &= "d"
            Case 12 : srcp = Unit.Prefix.Centi : src &= "c"
            Case 13 : srcp = Unit.Prefix.Milli : src &= "m"
            Case 14 : srcp = Unit.Prefix.Micro : src &= "μ"
            Case 15 : srcp = Unit.Prefix.Nano : src &= "n"
            Case 16 : srcp = Unit.Prefix.Pico : src &= "p"
            Case 17 : srcp = Unit.Prefix.Femto : src &= "f"
            Case 18 : srcp = Unit.Prefix.Atto : src &= "a"
            Case 19 : srcp = Unit.Prefix.Zepto : src &= "z"
            Case 20 : srcp = Unit.Prefix.Yocto : src &= "y"
        End Select

        ' Volume units use indexes 0 to 13, starting with CubeMeter. GallonEng and GallonAm, and
        ' BushelEng and BushelAm, are separate entries labelled (英) and (米).
        Select Case ComboBox10.SelectedIndex
            Case 0 : from = Unit.UnitVolume.CubeMeter : src &= "m^3"
            Case 1 : from = Unit.UnitVolume.Litre : src &= "リットル"
            Case 2 : from = Unit.UnitVolume.Shou : src &= "升"
            Case 3 : from = Unit.UnitVolume.Gou : src &= "合"
            Case 4 : from = Unit.UnitVolume.VolumeTo : src &= "斗"
            Case 5 : from = Unit.UnitVolume.Koku : src &= "石"
            Case 6 : from = Unit.UnitVolume.Pint : src &= "パイント"
            Case 7 : from = Unit.UnitVolume.Quart : src &= "クォート"
            Case 8 : from = Unit.UnitVolume.GallonEng : src &= "ガロン(英)"
            Case 9 : from = Unit.UnitVolume.GallonAm : src &= "ガロン(米)"
            Case 10 : from = Unit.UnitVolume.BushelEng : src &= "ブッシェル(英)"
            Case 11 : from = Unit.UnitVolume.BushelAm : src &= "ブッシェル(米)"
            Case 12 : from = Unit.UnitVolume.Barrel : src &= "バレル"
            Case 13 : from = Unit.UnitVolume.GrossTon : src &= "容積トン"
        End Select

        ' Target prefix for volume. It resets dest, so the target text begins with the prefix
        ' letter.
        Select Case ComboBox11.SelectedIndex
            Case 0 : destp = Unit.Prefix.Yotta : dest = "Y"
            Case 1 : destp = Unit.Prefix.Zetta : dest = "Z"
            Case 2 : destp = Unit.Prefix.Exa : dest = "E"
            Case 3 : destp = Unit.Prefix.Peta : dest = "P"
            Case 4 : destp = Unit.Prefix.Tera : dest = "T"
            Case 5 : destp = Unit.Prefix.Giga : dest = "G"
            Case 6 : destp = Unit.Prefix.Mega : dest = "M"
            Case 7 : destp = Unit.Prefix.Kilo : dest = "k"
            Case 8 : destp = Unit.Prefix.Hecto : dest = "h"
            Case 9 : destp = Unit.Prefix.Deca : dest = "da"
            Case 10 : destp = Unit.Prefix.One : dest = ""
            Case 11 : destp = Unit.Prefix.Deci : dest = "d"
            Case 12 : destp = Unit.Prefix.Centi : dest = "c"
            Case 13 : destp = Unit.Prefix.Milli : dest = "m"
            Case 14 : destp = Unit.Prefix.Micro : dest = "μ"
            Case 15 : destp = Unit.Prefix.Nano : dest = "n"
            Case 16 : destp = Unit.Prefix.Pico : dest = "p"
            Case 17 : destp = Unit.Prefix.Femto : dest = "f"
            Case 18 : destp = Unit.Prefix.Atto : dest = "a"
            Case 19 : destp = Unit.Prefix.Zepto : dest = "z"
            Case 20 : destp = Unit.Prefix.Yocto : dest = "y"
        End Select

        ' Target volume list, kept in the same order as ComboBox10.
        Select Case ComboBox12.SelectedIndex
            Case 0 : toUnit = Unit.UnitVolume.CubeMeter : dest &= "m^3"
            Case 1 : toUnit = Unit.UnitVolume.Litre : dest &= "リットル"
            Case 2 : toUnit = Unit.UnitVolume.Shou : dest &= "升"
            Case 3 : toUnit = Unit.UnitVolume.Gou : dest &= "合"
            Case 4 : toUnit = Unit.UnitVolume.VolumeTo : dest &= "斗"
            Case 5 : toUnit = Unit.UnitVolume.Koku : dest &= "石"
            Case 6 : toUnit = Unit.UnitVolume.Pint : dest &= "パイント"
            Case 7 : toUnit = Unit.UnitVolume.Quart : dest &= "クォート"
            Case 8 : toUnit = Unit.UnitVolume.GallonEng : dest &= "ガロン(英)"
            Case 9 : toUnit = Unit.UnitVolume.GallonAm : dest &= "ガロン(米)"
            Case 10 : toUnit = Unit.UnitVolume.BushelEng : dest &= "ブッシェル(英)"
            Case 11 : toUnit = Unit.UnitVolume.BushelAm : dest &= "ブッシェル(米)"
            Case 12 : toUnit = Unit.UnitVolume.Barrel : dest &= "バレル"
            Case 13 : toUnit = Unit.UnitVolume.GrossTon : dest &= "容積トン"
        End Select

        ' Same five-argument call as the length and area panels; the output goes to Label11.
        destval = myUnit.Convert(from, srcp, toUnit, destp, srcval)
        src &= " = " & destval
        src &= " " & dest
        Label11.Text = src
    End Sub

    ''' <summary>
    ''' Mass conversion from TextBox4 and ComboBox13 to ComboBox16, written to Label15 using the
    ''' same steps as CalcLength. Gram is index 0, so kilograms are chosen as the Kilo prefix plus
    ''' Gram.
    ''' </summary>
    Private Sub CalcMass(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox13.SelectedIndexChanged, ComboBox14.SelectedIndexChanged, ComboBox15.SelectedIndexChanged, ComboBox16.SelectedIndexChanged, TextBox4.TextChanged
        Dim myUnit As New Unit
        Dim src As String = ""
        Dim dest As String = ""
        Dim from As Unit.UnitMass
        Dim toUnit As Unit.UnitMass
        Dim srcp As Unit.Prefix
        Dim destp As Unit.Prefix
        Dim srcval As Double
        Dim destval As Double

        Try
            ' As in the other panels, a failed parse gives 1.0.
            srcval = TextBox4.Text
        Catch ex As Exception
            srcval = 1.0
        End Try

        src = srcval & " "

        ' Same prefix mapping as the other panels. Kilo at index 7 plus Gram at index 0 prints
        ' "kg".
        Select Case ComboBox13.SelectedIndex
            Case 0 : srcp = Unit.Prefix.Yotta : src &= "Y"
            Case 1 : srcp = Unit.Prefix.Zetta : src &= "Z"
            Case 2 : srcp = Unit.Prefix.Exa : src &= "E"
            Case 3 : srcp = Unit.Prefix.Peta : src &= "P"
            Case 4 : srcp = Unit.Prefix.Tera : src &= "T"
            Case 5 : srcp = Unit.Prefix.Giga : src &= "G"
            Case 6 : srcp = Unit.Prefix.Mega : src &= "M"
            Case 7 : srcp = Unit.Prefix.Kilo : src &= "k"
            Case 8 : srcp = Unit.Prefix.Hecto : src &= "h"
            Case 9 : srcp = Unit.Prefix.Deca : src &= "da"
            Case 10 : srcp = Unit.Prefix.One : src &= ""
            Case 11 : srcp = Unit.Prefix.Deci : src &= "d"
            Case 12 : srcp = Unit.Prefix.Centi : src &= "c"
            Case 13 : srcp = Unit.Prefix.Milli : src &= "m"
            Case 14 : srcp = Unit.Prefix.Micro : src &= "μ"
            Case 15 : srcp = Unit.Prefix.Nano : src &= "n"
            Case 16 : srcp = Unit.Prefix.Pico : src &= "p"
            Case 17 : srcp = Unit.Prefix.Femto : src &= "f"
            Case 18 : srcp = Unit.Prefix.Atto : src &= "a"
            Case 19 : srcp = Unit.Prefix.Zepto : src &= "z"
            Case 20 : srcp = Unit.Prefix.Yocto : src &= "y"
        End Select

        ' Mass units cover indexes 0 to 10. TonEng and TonAm are separate entries from Ton.
        Select Case ComboBox14.SelectedIndex
            Case 0 : from = Unit.UnitMass.Gram : src &= "g"
            Case 1 : from = Unit.UnitMass.AtomicMass : src &= "原子質量単位"
            Case 2 : from = Unit.UnitMass.Ton : src &= "トン"
            Case 3 : from = Unit.UnitMass.Kan : src &= "貫"
            Case 4 : from = Unit.UnitMass.Monme : src &= "匁"
            Case 5 : from = Unit.UnitMass.Pound : src &= "ポンド"
            Case 6 : from = Unit.UnitMass.Ounce : src &= "オンス"
            Case 7 : from = Unit.UnitMass.TonEng : src &= "トン(英)"
            Case 8 : from = Unit.UnitMass.TonAm : src &= "トン(米)"
            Case 9 : from = Unit.UnitMass.Kin : src &= "斤"
            Case 10 : from = Unit.UnitMass.Karat : src &= "カラット"
        End Select

        ' Target prefix for mass. It assigns dest, starting the target text.
        Select Case ComboBox15.SelectedIndex
            Case 0 : destp = Unit.Prefix.Yotta : dest = "Y"
            Case 1 : destp = Unit.Prefix.Zetta : dest = "Z"
            Case 2 : destp = Unit.Prefix.Exa : dest = "E"
            Case 3 : destp = Unit.Prefix.Peta : dest = "P"
            Case 4 : destp = Unit.Prefix.Tera : dest = "T"
            Case 5 : destp = Unit.Prefix.Giga : dest = "G"
            Case 6 : destp = Unit.Prefix.Mega : dest = "M"
            Case 7 : destp = Unit.Prefix.Kilo : dest = "k"
            Case 8 : destp = Unit.Prefix.Hecto : dest = "h"
            Case 9 : destp = Unit.Prefix.Deca : dest = "da"
            Case 10 : destp = Unit.Prefix.One : dest = ""
            Case 11 : destp = Unit.Prefix.Deci : dest = "d"
            Case 12 : destp = Unit.Prefix.Centi : dest = "c"
            Case 13 : destp = Unit.Prefix.Milli : dest = "m"
            Case 14 : destp = Unit.Prefix.Micro : dest = "μ"
            Case 15 : destp = Unit.Prefix.Nano : dest = "n"
            Case 16 : destp = Unit.Prefix.Pico : dest = "p"
            Case 17 : destp = Unit.Prefix.Femto : dest = "f"
            Case 18 : destp = Unit.Prefix.Atto : dest = "a"
            Case 19 : destp = Unit.Prefix.Zepto : dest = "z"
            Case 20 : destp = Unit.Prefix.Yocto : dest = "y"
        End Select

        ' Target mass list, in the same order as ComboBox14.
        Select Case ComboBox16.SelectedIndex
            Case 0 : toUnit = Unit.UnitMass.Gram : dest &= "g"
            Case 1 : toUnit = Unit.UnitMass.AtomicMass : dest &= "原子質量単位"
            Case 2 : toUnit = Unit.UnitMass.Ton : dest &= "トン"
            Case 3 : toUnit = Unit.UnitMass.Kan : dest &= "貫"
            Case 4 : toUnit = Unit.UnitMass.Monme : dest &= "匁"
            Case 5 : toUnit = Unit.UnitMass.Pound : dest &= "ポンド"
            Case 6 : toUnit = Unit.UnitMass.Ounce : dest &= "オンス"
            Case 7 : toUnit = Unit.UnitMass.TonEng : dest &= "トン(英)"
            Case 8 : toUnit = Unit.UnitMass.TonAm : dest &= "トン(米)"
            Case 9 : toUnit = Unit.UnitMass.Kin : dest &= "斤"
            Case 10 : toUnit = Unit.UnitMass.Karat : dest &= "カラット"
        End Select

        ' Same prefixed Convert overload; the finished line goes to Label15.
        destval = myUnit.Convert(from, srcp, toUnit, destp, srcval)
        src &= " = " & destval
        src &= " " & dest
        Label15.Text = src
    End Sub

    ''' <summary>
    ''' Temperature conversion from TextBox5 using only ComboBox17 and ComboBox18, written to
    ''' Label19. There is no prefix, and the three-argument Convert overload is used.
    ''' </summary>
    Private Sub CalcTemp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox17.SelectedIndexChanged, ComboBox18.SelectedIndexChanged, TextBox5.TextChanged
        Dim myUnit As New Unit
        Dim src As String = ""
        Dim dest As String = ""
        Dim from As Unit.UnitTemperature
        Dim toUnit As Unit.UnitTemperature
        Dim srcval As Double
        Dim destval As Double

        Try
            ' The same 1.0 fallback applies. For temperatures it converts 1 degree, not zero,
            ' while the text is unparsable.
            srcval = TextBox5.Text
        Catch ex As Exception
            srcval = 1.0
        End Try

        src = srcval & " "

        ' Indexes 0 to 3 select K, C, F and R. The label shows only these letters, with no degree
        ' sign.
        Select Case ComboBox17.SelectedIndex
            Case 0 : from = Unit.UnitTemperature.K : src &= "K"
            Case 1 : from = Unit.UnitTemperature.C : src &= "C"
            Case 2 : from = Unit.UnitTemperature.F : src &= "F"
            Case 3 : from = Unit.UnitTemperature.R : src &= "R"
        End Select

        ' dest starts empty, so appending here just sets it to the target letter.
        Select Case ComboBox18.SelectedIndex
            Case 0 : toUnit = Unit.UnitTemperature.K : dest &= "K"
            Case 1 : toUnit = Unit.UnitTemperature.C : dest &= "C"
            Case 2 : toUnit = Unit.UnitTemperature.F : dest &= "F"
            Case 3 : toUnit = Unit.UnitTemperature.R : dest &= "R"
        End Select

        ' Overload without prefixes. A typed value of 100 converted from C to K prints "100 C =
        ' <result> K".
        destval = myUnit.Convert(from, toUnit, srcval)
        src &= " = " & destval
        src &= " " & dest
        Label19.Text = src
    End Sub

    ''' <summary>
    ''' Time conversion from TextBox6 with ComboBox19 and ComboBox20, written to Label23 through the
    ''' prefix-free Convert overload.
    ''' </summary>
    Private Sub CalcTime(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox19.SelectedIndexChanged, ComboBox20.SelectedIndexChanged, TextBox6.TextChanged
        Dim myUnit As New Unit
        Dim src As String = ""
        Dim dest As String = ""
        Dim from As Unit.UnitTime
        Dim toUnit As Unit.UnitTime
        Dim srcval As Double
        Dim destval As Double

        Try
            ' A failed parse gives 1.0, as elsewhere.
            srcval = TextBox6.Text
        Catch ex As Exception
            srcval = 1.0
        End Try

        src = srcval & " "

        ' Indexes 0 to 6 run from Year down to MicroSecond. Milliseconds and microseconds are
        ' their own enum members, not a prefix on Second.
        Select Case ComboBox19.SelectedIndex
            Case 0 : from = Unit.UnitTime.Year : src &= "年"
            Case 1 : from = Unit.UnitTime.Day : src &= "日"
            Case 2 : from = Unit.UnitTime.Hour : src &= "時"
            Case 3 : from = Unit.UnitTime.Minute : src &= "分"
            Case 4 : from = Unit.UnitTime.Second : src &= "秒"
            Case 5 : from = Unit.UnitTime.MilliSecond : src &= "ミリ秒"
            Case 6 : from = Unit.UnitTime.MicroSecond : src &= "マイクロ秒"
        End Select

        ' Target list in the same order as ComboBox19; index 4, Second, is the default.
        Select Case ComboBox20.SelectedIndex
            Case 0 : toUnit = Unit.UnitTime.Year : dest &= "年"
            Case 1 : toUnit = Unit.UnitTime.Day : dest &= "日"
            Case 2 : toUnit = Unit.UnitTime.Hour : dest &= "時"
            Case 3 : toUnit = Unit.UnitTime.Minute : dest &= "分"
            Case 4 : toUnit = Unit.UnitTime.Second : dest &= "秒"
            Case 5 : toUnit = Unit.UnitTime.MilliSecond : dest &= "ミリ秒"
            Case 6 : toUnit = Unit.UnitTime.MicroSecond : dest &= "マイクロ秒"
        End Select

        ' Three-argument overload. For example, 90 converted from Minute to Hour prints "90 分 =
        ' <result> 時".
        destval = myUnit.Convert(from, toUnit, srcval)
        src &= " = " & destval
        src &= " " & dest
        Label23.Text = src
    End Sub

    ''' <summary>
    ''' Speed conversion from TextBox7 and six combos, written to Label27. Each side is a
    ''' Unit.UnitVelocity built field by field from a prefix, a length unit and a time unit. Both
    ''' structures then go to the three-argument Convert overload.
    ''' </summary>
    Private Sub CalcVelocity(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox21.SelectedIndexChanged, ComboBox22.SelectedIndexChanged, ComboBox23.SelectedIndexChanged, ComboBox24.SelectedIndexChanged, ComboBox25.SelectedIndexChanged, ComboBox26.SelectedIndexChanged, TextBox7.TextChanged
        Dim myUnit As New Unit
        Dim src As String = ""
        Dim dest As String = ""
        Dim from As Unit.UnitVelocity
        Dim toUnit As Unit.UnitVelocity
        Dim srcval As Double
        Dim destval As Double

        Try
            ' Unparsable text becomes 1.0 through the Catch below.
            srcval = TextBox7.Text
        Catch ex As Exception
            srcval = 1.0
        End Try

        src = srcval & " "

        ' The Prefix, Length and Time fields are set on from and toUnit without New. This depends
        ' on Unit.UnitVelocity being a value type. If it were a class, from would be Nothing and
        ' the first field assignment would throw NullReferenceException. A combo with no selection
        ' leaves its field at the default zero value.
        Select Case ComboBox21.SelectedIndex
            Case 0 : from.Prefix = Unit.Prefix.Yotta : src &= "Y"
            Case 1 : from.Prefix = Unit.Prefix.Zetta : src &= "Z"
            Case 2 : from.Prefix = Unit.Prefix.Exa : src &= "E"
            Case 3 : from.Prefix = Unit.Prefix.Peta : src &= "P"
            Case 4 : from.Prefix = Unit.Prefix.Tera : src &= "T"
            Case 5 : from.Prefix = Unit.Prefix.Giga : src &= "G"
            Case 6 : from.Prefix = Unit.Prefix.Mega : src &= "M"
            Case 7 : from.Prefix = Unit.Prefix.Kilo : src &= "k"
            Case 8 : from.Prefix = Unit.Prefix.Hecto : src &= "h"
            Case 9 : from.Prefix = Unit.Prefix.Deca : src &= "da"
            Case 10 : from.Prefix = Unit.Prefix.One : src &= ""
            Case 11 : from.Prefix = Unit.Prefix.Deci : src &= "d"
            Case 12 : from.Prefix = Unit.Prefix.Centi : src &= "c"
            Case 13 : from.Prefix = Unit.Prefix.Milli : src &= "m"
            Case 14 : from.Prefix = Unit.Prefix.Micro : src &= "μ"
            Case 15 : from.Prefix = Unit.Prefix.Nano : src &= "n"
            Case 16 : from.Prefix = Unit.Prefix.Pico : src &= "p"
            Case 17 : from.Prefix = Unit.Prefix.Femto : src &= "f"
            Case 18 : from.Prefix = Unit.Prefix.Atto : src &= "a"
            Case 19 : from.Prefix = Unit.Prefix.Zepto : src &= "z"
            Case 20 : from.Prefix = Unit.Prefix.Yocto : src &= "y"
        End Select

        ' Length part of the source speed, using the same 18 indexes as the length panel.
        Select Case ComboBox22.SelectedIndex
            Case 0 : from.Length = Unit.UnitLength.Meter : src &= "m"
            Case 1 : from.Length = Unit.UnitLength.Angstrom : src &= "オングストローム"
            Case 2 : from.Length = Unit.UnitLength.AstronomicalUnit : src &= "天文単位"
            Case 3 : from.Length = Unit.UnitLength.Parsec : src &= "パーセク"
            Case 4 : from.Length = Unit.UnitLength.LightYear : src &= "光年"
            Case 5 : from.Length = Unit.UnitLength.Shaku : src &= "尺"
            Case 6 : from.Length = Unit.UnitLength.Sun : src &= "寸"
            Case 7 : from.Length = Unit.UnitLength.Bu : src &= "分"
            Case 8 : from.Length = Unit.UnitLength.Ken : src &= "間"
            Case 9 : from.Length = Unit.UnitLength.Ri : src &= "里"
            Case 10 : from.Length = Unit.UnitLength.Chou : src &= "町"
            Case 11 : from.Length = Unit.UnitLength.Hiro : src &= "尋"
            Case 12 : from.Length = Unit.UnitLength.Kairi : src &= "海里"
            Case 13 : from.Length = Unit.UnitLength.Yard : src &= "ヤード"
            Case 14 : from.Length = Unit.UnitLength.Foot : src &= "フート(フィート)"
            Case 15 : from.Length = Unit.UnitLength.Inch : src &= "インチ"
            Case 16 : from.Length = Unit.UnitLength.Chain : src &= "チェーン"
            Case 17 : from.Length = Unit.UnitLength.Mile : src &= "マイル"
        End Select

        ' Separator between the length and time parts in the label, giving text such as "5 km /
        ' 時".
        src &= " / "

        ' Time part of the source speed, with indexes 0 to 6 as in CalcTime.
        Select Case ComboBox23.SelectedIndex
            Case 0 : from.Time = Unit.UnitTime.Year : src &= "年"
            Case 1 : from.Time = Unit.UnitTime.Day : src &= "日"
            Case 2 : from.Time = Unit.UnitTime.Hour : src &= "時"
            Case 3 : from.Time = Unit.UnitTime.Minute : src &= "分"
            Case 4 : from.Time = Unit.UnitTime.Second : src &= "秒"
            Case 5 : from.Time = Unit.UnitTime.MilliSecond : src &= "ミリ秒"
            Case 6 : from.Time = Unit.UnitTime.MicroSecond : src &= "マイクロ秒"
        End Select

        ' Target prefix goes into toUnit.Prefix. dest is reset here so the target text begins with
        ' the prefix.
        Select Case ComboBox24.SelectedIndex
            Case 0 : toUnit.Prefix = Unit.Prefix.Yotta : dest = "Y"
            Case 1 : toUnit.Prefix = Unit.Prefix.Zetta : dest = "Z"
            Case 2 : toUnit.Prefix = Unit.Prefix.Exa : dest = "E"
            Case 3 : toUnit.Prefix = Unit.Prefix.Peta : dest = "P"
            Case 4 : toUnit.Prefix = Unit.Prefix.Tera : dest = "T"
            Case 5 : toUnit.Prefix = Unit.Prefix.Giga : dest = "G"
            Case 6 : toUnit.Prefix = Unit.Prefix.Mega : dest = "M"
            Case 7 : toUnit.Prefix = Unit.Prefix.Kilo : dest = "k"
            Case 8 : toUnit.Prefix = Unit.Prefix.Hecto : dest = "h"
            Case 9 : toUnit.Prefix = Unit.Prefix.Deca : dest = "da"
            Case 10 : toUnit.Prefix = Unit.Prefix.One : dest = ""
            Case 11 : toUnit.Prefix = Unit.Prefix.Deci : dest = "d"
            Case 12 : toUnit.Prefix = Unit.Prefix.Centi : dest = "c"
            Case 13 : toUnit.Prefix = Unit.Prefix.Milli : dest = "m"
            Case 14 : toUnit.Prefix = Unit.Prefix.Micro : dest = "μ"
            Case 15 : toUnit.Prefix = Unit.Prefix.Nano : dest = "n"
            Case 16 : toUnit.Prefix = Unit.Prefix.Pico : dest = "p"
            Case 17 : toUnit.Prefix = Unit.Prefix.Femto : dest = "f"
            Case 18 : toUnit.Prefix = Unit.Prefix.Atto : dest = "a"
            Case 19 : toUnit.Prefix = Unit.Prefix.Zepto : dest = "z"
            Case 20 : toUnit.Prefix = Unit.Prefix.Yocto : dest = "y"
        End Select

        ' Target length part, in the same list order as ComboBox22.
        Select Case ComboBox25.SelectedIndex
            Case 0 : toUnit.Length = Unit.UnitLength.Meter : dest &= "m"
            Case 1 : toUnit.Length = Unit.UnitLength.Angstrom : dest &= "オングストローム"
            Case 2 : toUnit.Length = Unit.UnitLength.AstronomicalUnit : dest &= "天文単位"
            Case 3 : toUnit.Length = Unit.UnitLength.Parsec : dest &= "パーセク"
            Case 4 : toUnit.Length = Unit.UnitLength.LightYear : dest &= "光年"
            Case 5 : toUnit.Length = Unit.UnitLength.Shaku : dest &= "尺"
            Case 6 : toUnit.Length = Unit.UnitLength.Sun : dest &= "寸"
            Case 7 : toUnit.Length = Unit.UnitLength.Bu : dest &= "分"
            Case 8 : toUnit.Length = Unit.UnitLength.Ken : dest &= "間"
            Case 9 : toUnit.Length = Unit.UnitLength.Ri : dest &= "里"
            Case 10 : toUnit.Length = Unit.UnitLength.Chou : dest &= "町"
            Case 11 : toUnit.Length = Unit.UnitLength.Hiro : dest &= "尋"
            Case 12 : toUnit.Length = Unit.UnitLength.Kairi : dest &= "海里"
            Case 13 : toUnit.Length = Unit.UnitLength.Yard : dest &= "ヤード"
            Case 14 : toUnit.Length = Unit.UnitLength.Foot : dest &= "フート(フィート)"
            Case 15 : toUnit.Length = Unit.UnitLength.Inch : dest &= "インチ"
            Case 16 : toUnit.Length = Unit.UnitLength.Chain : dest &= "チェーン"
            Case 17 : toUnit.Length = Unit.UnitLength.Mile : dest &= "マイル"
        End Select

        ' Same separator on the target side, so both halves of the label have the same shape.
        dest &= " / "

        ' Target time part, in the same order as ComboBox23.
        Select Case ComboBox26.SelectedIndex
            Case 0 : toUnit.Time = Unit.UnitTime.Year : dest &= "年"
            Case 1 : toUnit.Time = Unit.UnitTime.Day : dest &= "日"
            Case 2 : toUnit.Time = Unit.UnitTime.Hour : dest &= "時"
            Case 3 : toUnit.Time = Unit.UnitTime.Minute : dest &= "分"
            Case 4 : toUnit.Time = Unit.UnitTime.Second : dest &= "秒"
            Case 5 : toUnit.Time = Unit.UnitTime.MilliSecond : dest &= "ミリ秒"
            Case 6 : toUnit.Time = Unit.UnitTime.MicroSecond : dest &= "マイクロ秒"
        End Select

        ' Each structure carries its prefix, length and time, so Convert gets everything in two
        ' arguments plus the value. Typing 36 with Kilo, Meter and Hour converted to One, Meter
        ' and Second gives "36 km / 時 = <result> m / 秒".
        destval = myUnit.Convert(from, toUnit, srcval)
        src &= " = " & destval
        src &= " " & dest
        ' Label27 receives the finished speed line.
        Label27.Text = src
    End Sub

    ''' <summary>
    ''' Acceleration conversion from TextBox8 and ComboBox27 to ComboBox32, written to Label31. It
    ''' builds Unit.UnitAcceleration values field by field just as CalcVelocity builds its speed
    ''' structures, so it depends on the same value-type behaviour. The squared time appears only in
    ''' the label text.
    ''' </summary>
    Private Sub CalcAcceleration(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox27.SelectedIndexChanged, ComboBox28.SelectedIndexChanged, ComboBox29.SelectedIndexChanged, ComboBox30.SelectedIndexChanged, ComboBox31.SelectedIndexChanged, ComboBox32.SelectedIndexChanged, TextBox8.TextChanged
        Dim myUnit As New Unit
        Dim src As String = ""
        Dim dest As String = ""
        Dim from As Unit.UnitAcceleration
        Dim toUnit As Unit.UnitAcceleration
        Dim srcval As Double
        Dim destval As Double

        Try
            ' Unparsable text falls back to 1.0, as in every panel.
            srcval = TextBox8.Text
        Catch ex As Exception
            srcval = 1.0
        End Try

        src = srcval & " "

        ' Source prefix goes into from.Prefix, with indexes 0 to 20 as elsewhere.
        Select Case ComboBox27.SelectedIndex
            Case 0 : from.Prefix = Unit.Prefix.Yotta : src &= "Y"
            Case 1 : from.Prefix = Unit.Prefix.Zetta : src &= "Z"
            Case 2 : from.Prefix = Unit.Prefix.Exa : src &= "E"
            Case 3 : from.Prefix = Unit.Prefix.Peta : src &= "P"
            Case 4 : from.Prefix = Unit.Prefix.Tera : src &= "T"
            Case 5 : from.Prefix = Unit.Prefix.Giga : src &= "G"
            Case 6 : from.Prefix = Unit.Prefix.Mega : src &= "M"
            Case 7 : from.Prefix = Unit.Prefix.Kilo : src &= "k"
            Case 8 : from.Prefix = Unit.Prefix.Hecto : src &= "h"
            Case 9 : from.Prefix = Unit.Prefix.Deca : src &= "da"
            Case 10 : from.Prefix = Unit.Prefix.One : src &= ""
            Case 11 : from.Prefix = Unit.Prefix.Deci : src &= "d"
            Case 12 : from.Prefix = Unit.Prefix.Centi : src &= "c"
            Case 13 : from.Prefix = Unit.Prefix.Milli : src &= "m"
            Case 14 : from.Prefix = Unit.Prefix.Micro : src &= "μ"
            Case 15 : from.Prefix = Unit.Prefix.Nano : src &= "n"
            Case 16 : from.Prefix = Unit.Prefix.Pico : src &= "p"
            Case 17 : from.Prefix = Unit.Prefix.Femto : src &= "f"
            Case 18 : from.Prefix = Unit.Prefix.Atto : src &= "a"
            Case 19 : from.Prefix = Unit.Prefix.Zepto : src &= "z"
            Case 20 : from.Prefix = Unit.Prefix.Yocto : src &= "y"
        End Select

        ' Source length unit, in the same 18-entry order as the other length lists.
        Select Case ComboBox28.SelectedIndex
            Case 0 : from.Length = Unit.UnitLength.Meter : src &= "m"
            Case 1 : from.Length = Unit.UnitLength.Angstrom : src &= "オングストローム"
            Case 2 : from.Length = Unit.UnitLength.AstronomicalUnit : src &= "天文単位"
            Case 3 : from.Length = Unit.UnitLength.Parsec : src &= "パーセク"
            Case 4 : from.Length = Unit.UnitLength.LightYear : src &= "光年"
            Case 5 : from.Length = Unit.UnitLength.Shaku : src &= "尺"
            Case 6 : from.Length = Unit.UnitLength.Sun : src &= "寸"
            Case 7 : from.Length = Unit.UnitLength.Bu : src &= "分"
            Case 8 : from.Length = Unit.UnitLength.Ken : src &= "間"
            Case 9 : from.Length = Unit.UnitLength.Ri : src &= "里"
            Case 10 : from.Length = Unit.UnitLength.Chou : src &= "町"
            Case 11 : from.Length = Unit.UnitLength.Hiro : src &= "尋"
            Case 12 : from.Length = Unit.UnitLength.Kairi : src &= "海里"
            Case 13 : from.Length = Unit.UnitLength.Yard : src &= "ヤード"
            Case 14 : from.Length = Unit.UnitLength.Foot : src &= "フート(フィート)"
            Case 15 : from.Length = Unit.UnitLength.Inch : src &= "インチ"
            Case 16 : from.Length = Unit.UnitLength.Chain : src &= "チェーン"
            Case 17 : from.Length = Unit.UnitLength.Mile : src &= "マイル"
        End Select

        ' Separator between length and time in the source text.
        src &= " / "

        ' Source time unit, with the same 0 to 6 order as CalcTime.
        Select Case ComboBox29.SelectedIndex
            Case 0 : from.Time = Unit.UnitTime.Year : src &= "年"
            Case 1 : from.Time = Unit.UnitTime.Day : src &= "日"
            Case 2 : from.Time = Unit.UnitTime.Hour : src &= "時"
            Case 3 : from.Time = Unit.UnitTime.Minute : src &= "分"
            Case 4 : from.Time = Unit.UnitTime.Second : src &= "秒"
            Case 5 : from.Time = Unit.UnitTime.MilliSecond : src &= "ミリ秒"
            Case 6 : from.Time = Unit.UnitTime.MicroSecond : src &= "マイクロ秒"
        End Select

        ' The ^2 is added to the text only; none of the fields set on from records an exponent.
        src &= "^2"

        ' Target prefix. dest restarts here, so earlier text does not carry over.
        Select Case ComboBox30.SelectedIndex
            Case 0 : toUnit.Prefix = Unit.Prefix.Yotta : dest = "Y"
            Case 1 : toUnit.Prefix = Unit.Prefix.Zetta : dest = "Z"
            Case 2 : toUnit.Prefix = Unit.Prefix.Exa : dest = "E"
            Case 3 : toUnit.Prefix = Unit.Prefix.Peta : dest = "P"
            Case 4 : toUnit.Prefix = Unit.Prefix.Tera : dest = "T"
            Case 5 : toUnit.Prefix = Unit.Prefix.Giga : dest = "G"
            Case 6 : toUnit.Prefix = Unit.Prefix.Mega : dest = "M"
            Case 7 : toUnit.Prefix = Unit.Prefix.Kilo : dest = "k"
            Case 8 : toUnit.Prefix = Unit.Prefix.Hecto : dest = "h"
            Case 9 : toUnit.Prefix = Unit.Prefix.Deca : dest = "da"
            Case 10 : toUnit.Prefix = Unit.Prefix.One : dest = ""
            Case 11 : toUnit.Prefix = Unit.Prefix.Deci : dest = "d"
            Case 12 : toUnit.Prefix = Unit.Prefix.Centi : dest = "c"
            Case 13 : toUnit.Prefix = Unit.Prefix.Milli : dest = "m"
            Case 14 : toUnit.Prefix = Unit.Prefix.Micro : dest = "μ"
            Case 15 : toUnit.Prefix = Unit.Prefix.Nano : dest = "n"
            Case 16 : toUnit.Prefix = Unit.Prefix.Pico : dest = "p"
            Case 17 : toUnit.Prefix = Unit.Prefix.Femto : dest = "f"
            Case 18 : toUnit.Prefix = Unit.Prefix.Atto : dest = "a"
            Case 19 : toUnit.Prefix = Unit.Prefix.Zepto : dest = "z"
            Case 20 : toUnit.Prefix = Unit.Prefix.Yocto : dest = "y"
        End Select

        ' Target length unit, in the same order as ComboBox28.
        Select Case ComboBox31.SelectedIndex
            Case 0 : toUnit.Length = Unit.UnitLength.Meter : dest &= "m"
            Case 1 : toUnit.Length = Unit.UnitLength.Angstrom : dest &= "オングストローム"
            Case 2 : toUnit.Length = Unit.UnitLength.AstronomicalUnit : dest &= "天文単位"
            Case 3 : toUnit.Length = Unit.UnitLength.Parsec : dest &= "パーセク"
            Case 4 : toUnit.Length = Unit.UnitLength.LightYear : dest &= "光年"
            Case 5 : toUnit.Length = Unit.UnitLength.Shaku : dest &= "尺"
            Case 6 : toUnit.Length = Unit.UnitLength.Sun : dest &= "寸"
            Case 7 : toUnit.Length = Unit.UnitLength.Bu : dest &= "分"
            Case 8 : toUnit.Length = Unit.UnitLength.Ken : dest &= "間"
            Case 9 : toUnit.Length = Unit.UnitLength.Ri : dest &= "里"
            Case 10 : toUnit.Length = Unit.UnitLength.Chou : dest &= "町"
            Case 11 : toUnit.Length = Unit.UnitLength.Hiro : dest &= "尋"
            Case 12 : toUnit.Length = Unit.UnitLength.Kairi : dest &= "海里"
            Case 13 : toUnit.Length = Unit.UnitLength.Yard : dest &= "ヤード"
            Case 14 : toUnit.Length = Unit.UnitLength.Foot : dest &= "フート(フィート)"
            Case 15 : toUnit.Length = Unit.UnitLength.Inch : dest &= "インチ"
            Case 16 : toUnit.Length = Unit.UnitLength.Chain : dest &= "チェーン"
            Case 17 : toUnit.Length = Unit.UnitLength.Mile : dest &= "マイル"
        End Select

        ' Same separator on the target side.
        dest &= " / "

        ' Target time unit, in the same order as ComboBox29.
        Select Case ComboBox32.SelectedIndex
            Case 0 : toUnit.Time = Unit.UnitTime.Year : dest &= "年"
            Case 1 : toUnit.Time = Unit.UnitTime.Day : dest &= "日"
            Case 2 : toUnit.Time = Unit.UnitTime.Hour : dest &= "時"
            Case 3 : toUnit.Time = Unit.UnitTime.Minute : dest &= "分"
            Case 4 : toUnit.Time = Unit.UnitTime.Second : dest &= "秒"
            Case 5 : toUnit.Time = Unit.UnitTime.MilliSecond : dest &= "ミリ秒"
            Case 6 : toUnit.Time = Unit.UnitTime.MicroSecond : dest &= "マイクロ秒"
        End Select

        ' Three-argument overload taking the two acceleration structures and the value.
        destval = myUnit.Convert(from, toUnit, srcval)
        src &= " = " & destval
        ' The target ^2 is appended at output time instead of after the time select, so the result
        ' matches the source shape: "9.8 m / 秒^2 = <result> m / 秒^2".
        src &= " " & dest & "^2"
        ' Label31 receives the finished acceleration line.
        Label31.Text = src
    End Sub

End Class
