''' <summary>
''' Arbeitsschritt außerhalb von GProgramm: Parse mit einem Wert ohne Zahl und Clone.
''' </summary>
Public Class ArbeitsschrittTests

    <Fact>
    Public Sub Parse_meldet_einen_Wert_ohne_Zahl_mit_False()
        Assert.False(New Arbeitsschritt().Parse("G1 Xabc"))
        Assert.False(New Arbeitsschritt().Parse("G1 X"))
    End Sub

    <Fact>
    Public Sub Clone_aendert_das_Original_nicht()
        Dim Satz As New Arbeitsschritt
        Assert.True(Satz.Parse("N10 G1 X5"))

        Dim Kopie As Arbeitsschritt = Satz.Clone()
        Kopie.PointX.Value = 7
        Kopie.Comment.Value = "neu"

        Assert.Equal("N10 G1 X5.0000", Satz.ToString)
        Assert.Equal("%neu", Kopie.ToString)
    End Sub

End Class
