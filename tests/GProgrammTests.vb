Imports System.Globalization
Imports System.Threading

''' <summary>
''' Umrechnung, wie frmMain.cmdStart_Click sie mit GProgramm ausführt, auf temporären Dateien.
''' </summary>
Public Class GProgrammTests
    Implements IDisposable

    'Mit diesem Durchmesser ist der Drehwinkel in Grad gleich dem Weg.
    Private Const GradGleichWeg As Double = 360 / Math.PI

    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, so output files such as
    ''' teil_neu.nc from different tests never meet; Dispose removes the folder and its contents.
    ''' </summary>
    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
    Private ReadOnly Programm As New GProgramm

    Public Sub New()
        ' The tests run under German culture, where the comma is the decimal separator; the
        ' expected strings with points show that the output does not follow the culture.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Directory.CreateDirectory(Ordner)
        Programm.Resolution = 2
        ' With this diameter the angle is Weg * 360 / (π * 360 / π) = Weg, so A and B carry the
        ' old Y and X values, for example Y5 becomes A5.0000.
        Programm.Durchmesser = GradGleichWeg
        Programm.ZeilenNrStep = 10
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' CodeGenerator writes into frmMain.txtOut, which brings up the default form instance, so
        ' it is closed here before the folder goes.
        My.Forms.frmMain.Close()
        Directory.Delete(Ordner, True)
    End Sub

    Private Function Laden(Name As String, ParamArray Zeilen() As String) As Boolean
        File.WriteAllLines(Path.Combine(Ordner, Name), Zeilen)
        Return Programm.LoadFile(Path.Combine(Ordner, Name))
    End Function

    ''' <summary>
    ''' Das neue Programm aus der Datei &lt;Name&gt;_neu&lt;Endung&gt;; txtOut zeigt dasselbe.
    ''' </summary>
    Private Function Ausgabe(Name As String) As String()
        Dim Zeilen() As String = File.ReadAllLines(Path.Combine(Ordner, Name))
        ' The text box must hold exactly the file's lines joined by CRLF.
        Assert.Equal(String.Join(vbCrLf, Zeilen), My.Forms.frmMain.txtOut.Text)
        Return Zeilen
    End Function

    <Fact>
    Public Sub Y_wird_A_und_der_Kreisbogen_wird_zu_Geraden()
        ' The comment line passes unnumbered and the empty line is dropped; the G3 starts at (10,
        ' 5) around (0, 5) with radius 10, a quarter turn, so Resolution 2 gives the middle point
        ' at 45°: (7.0711, 12.0711).
        Assert.True(Laden("teil.nc", "%Teil", "", "N5 G1 X10 Y5 F100", "G3 X0 Y15 I-10 J0 W2"))
        Programm.AchsenAuswahl = GProgramm.AchsenAuswahlConst.Achse_YA

        Assert.True(Programm.CodeGenerator())
        Assert.Equal({"%Teil",
                      "N10 G1 X10.0000 A5.0000 F100",
                      "N20 G1 X7.0711 A12.0711",
                      "N30 G1 X0.0000 A15.0000 W2.0000"}, Ausgabe("teil_neu.nc"))
    End Sub

    <Fact>
    Public Sub X_wird_B_und_G2_laeuft_im_Uhrzeigersinn_ab_dem_Nullpunkt()
        ' Position starts at (0, 0), so the centre is (5, 0): Bogen = 0 - π = -π, already negative
        ' for G2, and the middle point at 90° is (5, 5).
        Assert.True(Laden("teil.nc", "G2 X10 Y0 I5", "G0 Z2"))
        Programm.AchsenAuswahl = GProgramm.AchsenAuswahlConst.Achse_XB
        Programm.ZeilenNrStep = 5

        Assert.True(Programm.CodeGenerator())
        Assert.Equal({"N5 G1 B5.0000 Y5.0000",
                      "N10 G1 B10.0000 Y0.0000",
                      "N15 G0 Z2.0000"}, Ausgabe("teil_neu.nc"))
    End Sub

    <Fact>
    Public Sub Nur_Kreisbogen_behaelt_X_und_Y_und_endet_genau_auf_dem_Endpunkt()
        ' Start equals end, so Bogen becomes 2π and a full circle; three steps at 120° and 240°
        ' give (-5, ±8.6603), and F50 goes on the first line only.
        Assert.True(Laden("kreis.nc", "G0 X10 Y0", "G3 X10 Y0 I-10 F50"))
        Programm.AchsenAuswahl = GProgramm.AchsenAuswahlConst.Achse_Kreisbogen
        Programm.Resolution = 3
        ' With step 0 no N address is written, and the input G0 line had none either.
        Programm.ZeilenNrStep = 0

        Assert.True(Programm.CodeGenerator())
        Assert.Equal({"G0 X10.0000 Y0.0000",
                      "G1 X-5.0000 Y8.6603 F50",
                      "G1 X-5.0000 Y-8.6603",
                      "G1 X10.0000 Y0.0000"}, Ausgabe("kreis_neu.nc"))
    End Sub

    <Fact>
    Public Sub Ein_neues_LoadFile_ersetzt_das_vorige_Programm()
        Assert.True(Laden("erstes.nc", "G1 X1", "G1 X2"))
        Assert.True(Laden("zweites.nc", "M30"))
        Programm.AchsenAuswahl = GProgramm.AchsenAuswahlConst.Achse_XB

        Assert.True(Programm.CodeGenerator())
        ' LoadFile clears the earlier sentences, and the output name follows the file loaded last.
        Assert.Equal({"N10 M30"}, Ausgabe("zweites_neu.nc"))
    End Sub

    <Fact>
    Public Sub Ein_geschriebenes_Programm_wird_wieder_gelesen()
        ' The second pass keeps A5 and U1, turns X10 into B10 and replaces N10 with a new N10.
        Assert.True(Laden("teil.nc", "%Teil Kopf", "G1  X10 Y5 U1"))
        Programm.AchsenAuswahl = GProgramm.AchsenAuswahlConst.Achse_YA
        Assert.True(Programm.CodeGenerator())

        Assert.True(Programm.LoadFile(Path.Combine(Ordner, "teil_neu.nc")))
        Programm.AchsenAuswahl = GProgramm.AchsenAuswahlConst.Achse_XB
        Assert.True(Programm.CodeGenerator())
        Assert.Equal({"%Teil Kopf", "N10 G1 B10.0000 A5.0000 U1.0000"}, Ausgabe("teil_neu_neu.nc"))
    End Sub

    <Fact>
    Public Sub Punkt_und_Komma_gelten_auch_in_einer_englischen_Kultur()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        ' Both point and comma are read as the decimal separator, whatever the culture.
        Assert.True(Laden("teil.nc", "G1 X10.5 Y2,5"))
        Programm.AchsenAuswahl = GProgramm.AchsenAuswahlConst.Achse_YA

        Assert.True(Programm.CodeGenerator())
        Assert.Equal({"N10 G1 X10.5000 A2.5000"}, Ausgabe("teil_neu.nc"))
    End Sub

    <Fact>
    Public Sub LoadFile_meldet_eine_fehlende_Datei_und_einen_Wert_ohne_Zahl()
        Assert.False(Programm.LoadFile(Path.Combine(Ordner, "fehlt.nc")))
        Assert.False(Laden("teil.nc", "G1 X1", "G1 Xabc"))
    End Sub

    <Theory>
    <InlineData("G2 X10 Y0 R5", 2, GradGleichWeg, "N20 G2 X10.0000 Y0.0000 R5.0000")>
    <InlineData("G2 X10 Y0 I5", 0, GradGleichWeg, "N20 G2 X10.0000 Y0.0000 I5.0000")>
    <InlineData("G1 X10 Y5", 2, 0, "N20 G1 X10.0000 Y5.0000")>
    Public Sub Ein_nicht_umrechenbarer_Satz_geht_unveraendert_aus_und_der_Rest_wird_geschrieben(Satz As String, Resolution As Integer, Durchmesser As Double, Erwartet As String)
        ' G0 Z1 has no X or Y, so it converts even with diameter 0.
        Assert.True(Laden("teil.nc", "G0 Z1", Satz, "G1 X20 Y3"))
        Programm.AchsenAuswahl = GProgramm.AchsenAuswahlConst.Achse_YA
        Programm.Resolution = Resolution
        Programm.Durchmesser = Durchmesser

        ' The result is False, yet the file is still written; the failing sentence goes out
        ' unchanged but renumbered as N20.
        Assert.False(Programm.CodeGenerator())
        Dim Zeilen() As String = Ausgabe("teil_neu.nc")
        Assert.Equal("N10 G0 Z1.0000", Zeilen(0))
        Assert.Equal(Erwartet, Zeilen(1))
        ' With diameter 0 the last sentence cannot be converted either, so its Y stays.
        Assert.Equal(If(Durchmesser > 0, "N30 G1 X20.0000 A3.0000", "N30 G1 X20.0000 Y3.0000"), Zeilen(2))
    End Sub

End Class
