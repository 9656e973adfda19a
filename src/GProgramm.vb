''' <summary>
''' Dateiname           : GProgramm.vb
'''
''' Beschreibung        : Klasse für ein CNC-Programm. Liest die Sätze ein, zerlegt Kreisbögen
'''                       in Geraden, rechnet X in den Drehwinkel B oder Y in den Drehwinkel A
'''                       um, nummeriert die Sätze neu und schreibt das neue Programm.
''' </summary>
Public Class GProgramm

    Public Enum AchsenAuswahlConst
        Achse_XB
        Achse_YA
        Achse_Kreisbogen
    End Enum

    Private _Saetze As New List(Of Arbeitsschritt)
    Private _FileName As String = ""

    ''' <summary>
    ''' Anzahl der Geraden, in die ein Kreisbogen zerlegt wird.
    ''' </summary>
    Public Property Resolution As Integer
    Public Property Durchmesser As Double
    Public Property ZeilenNrStep As Integer
    Public Property AchsenAuswahl As AchsenAuswahlConst

    ''' <summary>
    ''' Liest das Programm ein und ersetzt ein zuvor gelesenes. Leerzeilen entfallen, eine Zeile
    ''' mit % ist ein Kommentar (Arbeitsschritt.Parse). False, wenn die Datei oder eine Zeile nicht
    ''' lesbar ist.
    ''' </summary>
    Public Function LoadFile(FileName As String) As Boolean

        _Saetze.Clear()
        _FileName = FileName

        Try
            For Each Zeile As String In File.ReadAllLines(FileName)
                Zeile = Zeile.Trim
                If Zeile = "" Then Continue For

                Dim Satz As New Arbeitsschritt
                If Not Satz.Parse(Zeile) Then Return False
                _Saetze.Add(Satz)
            Next
        Catch ex As Exception
            'Datei nicht lesbar
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Schreibt das neue Programm als &lt;Name&gt;_neu&lt;Endung&gt; neben die Quelldatei und zeigt es
    ''' in frmMain.txtOut. False, wenn mindestens ein Satz nicht umgerechnet werden konnte; dieser
    ''' geht unverändert (neu nummeriert) in die Ausgabe.
    ''' </summary>
    Public Function CodeGenerator() As Boolean

        Dim Ergebnis As Boolean = True
        Dim Ausgabe As New List(Of String)
        Dim Position As New CNCPoint(0, 0)
        Dim Modal As Integer = -1
        Dim Nr As Integer = 0

        For Each Satz As Arbeitsschritt In _Saetze

            If Satz.Comment.IsValid Then
                Ausgabe.Add(Satz.ToString)
                Continue For
            End If

            'G0 bis G3 und die Koordinaten gelten modal weiter
            If Satz.GCode.IsValid Then
                Select Case Satz.GCode.Value
                    Case 0, 1, 2, 3
                        Modal = Satz.GCode.Value
                End Select
            End If

            Dim Ziel As New CNCPoint(Position.X, Position.Y)
            If Satz.PointX.IsValid Then Ziel.X = Satz.PointX.Value
            If Satz.PointY.IsValid Then Ziel.Y = Satz.PointY.Value

            Dim Neu As New List(Of Arbeitsschritt)
            Dim Fehler As Boolean = False
            If (Modal = 2 OrElse Modal = 3) AndAlso (Satz.PointX.IsValid OrElse Satz.PointY.IsValid OrElse _
                    Satz.PointI.IsValid OrElse Satz.PointJ.IsValid OrElse Satz.Radius.IsValid) Then
                Fehler = Not (Satz.PointI.IsValid OrElse Satz.PointJ.IsValid) OrElse Resolution < 1
                If Not Fehler Then Neu = Zerlegen(Satz, Position, Ziel, Modal = 2)
            Else
                Neu.Add(Kopie(Satz))
            End If

            If Not Fehler Then Fehler = Durchmesser <= 0 AndAlso Neu.Exists(AddressOf MussUmrechnen)

            If Fehler Then
                Neu = New List(Of Arbeitsschritt) From {Kopie(Satz)}
                Ergebnis = False
            Else
                Neu.ForEach(AddressOf Umrechnen)
            End If

            For Each Schritt As Arbeitsschritt In Neu
                Nr += 1
                If ZeilenNrStep > 0 Then Schritt.SatzNr.Value = Nr * ZeilenNrStep
                Ausgabe.Add(Schritt.ToString)
            Next

            Position = Ziel
        Next

        Dim Ausgabedatei As String = Path.Combine(Path.GetDirectoryName(_FileName), _
                Path.GetFileNameWithoutExtension(_FileName) & "_neu" & Path.GetExtension(_FileName))
        File.WriteAllLines(Ausgabedatei, Ausgabe)
        frmMain.txtOut.Text = String.Join(vbCrLf, Ausgabe)

        Return Ergebnis

    End Function

    ''' <summary>
    ''' Zerlegt den Kreisbogen von Start nach Ende um den Mittelpunkt Start + (I, J) in Resolution
    ''' Geraden (G1); die letzte endet genau auf dem Endpunkt.
    ''' </summary>
    Private Function Zerlegen(Satz As Arbeitsschritt, Start As CNCPoint, Ende As CNCPoint, Uhrzeigersinn As Boolean) As List(Of Arbeitsschritt)

        Dim Mitte As New CNCPoint(Start.X, Start.Y)
        If Satz.PointI.IsValid Then Mitte.X += Satz.PointI.Value
        If Satz.PointJ.IsValid Then Mitte.Y += Satz.PointJ.Value

        Dim Radius As Double = Math.Sqrt((Start.X - Mitte.X) ^ 2 + (Start.Y - Mitte.Y) ^ 2)
        Dim StartWinkel As Double = Math.Atan2(Start.Y - Mitte.Y, Start.X - Mitte.X)
        Dim Bogen As Double = Math.Atan2(Ende.Y - Mitte.Y, Ende.X - Mitte.X) - StartWinkel

        'G2 im Uhrzeigersinn (negativ), G3 gegen den Uhrzeigersinn; gleicher Start und Ende: Vollkreis
        If Uhrzeigersinn Then
            If Bogen >= 0 Then Bogen -= 2 * Math.PI
        Else
            If Bogen <= 0 Then Bogen += 2 * Math.PI
        End If

        Dim Liste As New List(Of Arbeitsschritt)
        For k As Integer = 1 To Resolution
            Dim Punkt As New CNCPoint(Ende.X, Ende.Y)
            If k < Resolution Then
                Dim Winkel As Double = StartWinkel + Bogen * k / Resolution
                Punkt = New CNCPoint(Mitte.X + Radius * Math.Cos(Winkel), Mitte.Y + Radius * Math.Sin(Winkel))
            End If

            Dim Schritt As New Arbeitsschritt
            Schritt.GCode.Value = 1
            Schritt.PointX.Value = Punkt.X
            Schritt.PointY.Value = Punkt.Y
            Liste.Add(Schritt)
        Next

        'Vorschub, Spindel, Werkzeug und M-Funktion gelten ab der ersten Geraden, Z, U, V, W, A und B
        'sind Endpunkte
        Uebernehmen(Satz.MCode, Liste(0).MCode)
        Uebernehmen(Satz.Tool, Liste(0).Tool)
        Uebernehmen(Satz.Vorschub, Liste(0).Vorschub)
        Uebernehmen(Satz.Spindel, Liste(0).Spindel)
        Uebernehmen(Satz.PointZ, Liste(Liste.Count - 1).PointZ)
        Uebernehmen(Satz.PointU, Liste(Liste.Count - 1).PointU)
        Uebernehmen(Satz.PointV, Liste(Liste.Count - 1).PointV)
        Uebernehmen(Satz.PointW, Liste(Liste.Count - 1).PointW)
        Uebernehmen(Satz.WinkelYA, Liste(Liste.Count - 1).WinkelYA)
        Uebernehmen(Satz.WinkelXB, Liste(Liste.Count - 1).WinkelXB)

        Return Liste

    End Function

    ''' <summary>
    ''' Hat der Satz die Koordinate, die zum Drehwinkel wird?
    ''' </summary>
    Private Function MussUmrechnen(Satz As Arbeitsschritt) As Boolean
        Return (AchsenAuswahl = AchsenAuswahlConst.Achse_XB AndAlso Satz.PointX.IsValid) OrElse _
               (AchsenAuswahl = AchsenAuswahlConst.Achse_YA AndAlso Satz.PointY.IsValid)
    End Function

    ''' <summary>
    ''' Drehwinkel in Grad: Weg * 360 / Umfang des Werkstücks. ToString schreibt ihn statt der Koordinate.
    ''' </summary>
    Private Sub Umrechnen(Satz As Arbeitsschritt)
        If Not MussUmrechnen(Satz) Then Return

        If AchsenAuswahl = AchsenAuswahlConst.Achse_XB Then
            Satz.WinkelXB.Value = Satz.PointX.Value * 360 / (Math.PI * Durchmesser)
        Else
            Satz.WinkelYA.Value = Satz.PointY.Value * 360 / (Math.PI * Durchmesser)
        End If
    End Sub

    ''' <summary>
    ''' Neuer Satz mit allen Adressbuchstaben außer der Satznummer.
    ''' </summary>
    Private Shared Function Kopie(Satz As Arbeitsschritt) As Arbeitsschritt

        Dim Neu As New Arbeitsschritt
        Uebernehmen(Satz.MCode, Neu.MCode)
        Uebernehmen(Satz.GCode, Neu.GCode)
        Uebernehmen(Satz.PointX, Neu.PointX)
        Uebernehmen(Satz.PointY, Neu.PointY)
        Uebernehmen(Satz.PointZ, Neu.PointZ)
        Uebernehmen(Satz.PointI, Neu.PointI)
        Uebernehmen(Satz.PointJ, Neu.PointJ)
        Uebernehmen(Satz.PointK, Neu.PointK)
        Uebernehmen(Satz.PointU, Neu.PointU)
        Uebernehmen(Satz.PointV, Neu.PointV)
        Uebernehmen(Satz.PointW, Neu.PointW)
        Uebernehmen(Satz.WinkelYA, Neu.WinkelYA)
        Uebernehmen(Satz.WinkelXB, Neu.WinkelXB)
        Uebernehmen(Satz.Radius, Neu.Radius)
        Uebernehmen(Satz.Tool, Neu.Tool)
        Uebernehmen(Satz.Vorschub, Neu.Vorschub)
        Uebernehmen(Satz.Spindel, Neu.Spindel)
        Return Neu

    End Function

    Private Shared Sub Uebernehmen(Quelle As AddressLetter, Ziel As AddressLetter)
        If Quelle.IsValid Then Ziel.Value = Quelle.Value
    End Sub

End Class
