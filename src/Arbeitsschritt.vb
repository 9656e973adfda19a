Imports System.Text

''' <summary>
''' Dateiname           : Arbeitsschritt.vb
'''
''' Beschreibung        : Klasse für einen Satz mit CNC-G-Code
''' created             : 29.06.2017
'''
''' Historie:
''' </summary>
Public Class Arbeitsschritt

    Private _Comment As New ClassComment
    Private _SatzNr As New AddressLetter("N", formatSatz)
    Private _MCode As New AddressLetter("M", formatM)
    Private _GCode As New AddressLetter("G", formatG)
    Private _PointX As New AddressLetter("X", formatKoordinaten)
    Private _PointY As New AddressLetter("Y", formatKoordinaten)
    Private _PointZ As New AddressLetter("Z", formatKoordinaten)
    Private _WinkelYA As New AddressLetter("A", formatKoordinaten)
    Private _WinkelXB As New AddressLetter("B", formatKoordinaten)
    Private _PointI As New AddressLetter("I", formatKoordinaten)
    Private _PointJ As New AddressLetter("J", formatKoordinaten)
    Private _PointK As New AddressLetter("K", formatKoordinaten)
    Private _PointU As New AddressLetter("U", formatKoordinaten)
    Private _PointV As New AddressLetter("V", formatKoordinaten)
    Private _PointW As New AddressLetter("W", formatKoordinaten)
    Private _Radius As New AddressLetter("R", formatRadius)
    Private _Spindel As New AddressLetter("S", formatSpindel)
    Private _Vorschub As New AddressLetter("F", formatVorschub)
    Private _Tool As New AddressLetter("T", formatTool)

    Public Sub New()
    End Sub

    Public ReadOnly Property Comment() As ClassComment
        Get
            Return _Comment
        End Get
    End Property

    Public ReadOnly Property SatzNr() As AddressLetter
        Get
            Return _SatzNr
        End Get
    End Property

    Public ReadOnly Property GCode() As AddressLetter
        Get
            Return _GCode
        End Get
    End Property

    Public ReadOnly Property MCode() As AddressLetter
        Get
            Return _MCode
        End Get
    End Property

    Public ReadOnly Property Tool() As AddressLetter
        Get
            Return _Tool
        End Get
    End Property

    Public ReadOnly Property Vorschub() As AddressLetter
        Get
            Return _Vorschub
        End Get
    End Property

    Public ReadOnly Property Spindel() As AddressLetter
        Get
            Return _Spindel
        End Get
    End Property

    Public ReadOnly Property PointX() As AddressLetter
        Get
            Return _PointX
        End Get
    End Property

    Public ReadOnly Property PointY() As AddressLetter
        Get
            Return _PointY
        End Get
    End Property

    Public ReadOnly Property PointZ() As AddressLetter
        Get
            Return _PointZ
        End Get
    End Property

    Public ReadOnly Property PointU() As AddressLetter
        Get
            Return _PointU
        End Get
    End Property

    Public ReadOnly Property PointV() As AddressLetter
        Get
            Return _PointV
        End Get
    End Property

    Public ReadOnly Property PointW() As AddressLetter
        Get
            Return _PointW
        End Get
    End Property

    Public ReadOnly Property PointI() As AddressLetter
        Get
            Return _PointI
        End Get
    End Property

    Public ReadOnly Property PointJ() As AddressLetter
        Get
            Return _PointJ
        End Get
    End Property

    Public ReadOnly Property PointK() As AddressLetter
        Get
            Return _PointK
        End Get
    End Property

    Public ReadOnly Property WinkelYA() As AddressLetter
        Get
            Return _WinkelYA
        End Get
    End Property

    Public ReadOnly Property WinkelXB() As AddressLetter
        Get
            Return _WinkelXB
        End Get
    End Property

    Public ReadOnly Property Radius() As AddressLetter
        Get
            Return _Radius
        End Get
    End Property

    ''' <summary>
    ''' Deep copy: the clone has its own AddressLetters and ClassComment, so changing PointX.Value
    ''' on one leaves the other unchanged.
    ''' </summary>
    Public Function Clone() As Object

        Dim Kopie As Arbeitsschritt = CType(Me.MemberwiseClone(), Arbeitsschritt)

        Kopie._Comment = New ClassComment
        Kopie._Comment.Value = _Comment.Value
        Kopie._SatzNr = _SatzNr.Clone
        Kopie._MCode = _MCode.Clone
        Kopie._GCode = _GCode.Clone
        Kopie._PointX = _PointX.Clone
        Kopie._PointY = _PointY.Clone
        Kopie._PointZ = _PointZ.Clone
        Kopie._WinkelYA = _WinkelYA.Clone
        Kopie._WinkelXB = _WinkelXB.Clone
        Kopie._PointI = _PointI.Clone
        Kopie._PointJ = _PointJ.Clone
        Kopie._PointK = _PointK.Clone
        Kopie._PointU = _PointU.Clone
        Kopie._PointV = _PointV.Clone
        Kopie._PointW = _PointW.Clone
        Kopie._Radius = _Radius.Clone
        Kopie._Spindel = _Spindel.Clone
        Kopie._Vorschub = _Vorschub.Clone
        Kopie._Tool = _Tool.Clone
        Return Kopie

    End Function

    ''' <summary>
    ''' Writes the fields in a fixed order: N M G X/B Y/A Z I J K U V W R T F S. A valid comment
    ''' replaces the whole line, so no address letters are written with it.
    ''' </summary>
    Public Overrides Function ToString() As String

        Dim stSatz As StringBuilder


        stSatz = New StringBuilder

        'Kommentarzeile erzeugen. Wenn gesetzt, alle anderen Adresszeichen verworfen
        If Comment.IsValid Then
            stSatz.Append(Comment.ToString)
        Else
            If SatzNr.IsValid Then
                stSatz.Append(SatzNr.ToString)
            End If

            If MCode.IsValid Then
                stSatz.Append(" " & MCode.ToString)
            End If

            If GCode.IsValid Then
                stSatz.Append(" " & GCode.ToString)
            End If

            'Die Virtuelle Achse X hat priorität
            If WinkelXB.IsValid Then
                stSatz.Append(" " & WinkelXB.ToString)
            ElseIf PointX.IsValid Then
                stSatz.Append(" " & PointX.ToString)
            End If

            'Die Virtuelle Achse Y hat priorität
            If WinkelYA.IsValid Then
                stSatz.Append(" " & WinkelYA.ToString)
            ElseIf PointY.IsValid Then
                stSatz.Append(" " & PointY.ToString)
            End If

            If PointZ.IsValid Then
                stSatz.Append(" " & PointZ.ToString)
            End If

            If PointI.IsValid Then
                stSatz.Append(" " & PointI.ToString)
            End If

            If PointJ.IsValid Then
                stSatz.Append(" " & PointJ.ToString)
            End If

            If PointK.IsValid Then
                stSatz.Append(" " & PointK.ToString)
            End If

            If PointU.IsValid Then
                stSatz.Append(" " & PointU.ToString)
            End If

            If PointV.IsValid Then
                stSatz.Append(" " & PointV.ToString)
            End If

            If PointW.IsValid Then
                stSatz.Append(" " & PointW.ToString)
            End If

            If Radius.IsValid Then
                stSatz.Append(" " & Radius.ToString)
            End If

            If Tool.IsValid Then
                stSatz.Append(" " & Tool.ToString)
            End If

            If Vorschub.IsValid Then
                stSatz.Append(" " & Vorschub.ToString)
            End If

            If Spindel.IsValid Then
                stSatz.Append(" " & Spindel.ToString)
            End If

        End If

        ' Removes the leading blank left when N is not set.
        Return Trim(stSatz.ToString)

    End Function

    ''' <summary>
    ''' A line starting with % is a comment as a whole. Otherwise spaces (not tabs) separate the
    ''' tokens, and ParseToken skips the empty tokens of doubled, leading or trailing spaces, so an
    ''' empty line is read without a value. Values already set on this object are kept, so
    ''' parsing into a used object merges the lines. On False, the tokens read before the failure
    ''' stay stored.
    ''' </summary>
    Public Function Parse(Line As String) As Boolean

        'Bitweise parsenn und die relevanten Teile einer Zeile in das Objekt
        'des Typs Arbeitsschritt umwandeln
        'die Leerzeichen als Trennzeichen verwenden


        Dim parseString As String
        Dim parseCh As Char

        parseString = ""
        parseCh = Nothing

        'Kommentarzeile, wie ToString sie schreibt
        If Line.StartsWith("%") Then
            Me.Comment.Value = Mid(Line, 2)
            Return True
        End If

        'Tokenize
        For i As Integer = 1 To Line.Length

            parseCh = Mid(Line, i, 1)

            'schreibe bis Leerzeichen in tmpString und speichere Wert
            Select Case parseCh
                Case " "
                    'Trimmen
                    parseString = parseString.Trim

                    'Geparsten String prüfen und verwerten
                    If Not ParseToken(parseString) Then
                        Return False
                    End If

                    'Reset
                    parseString = ""
                Case Else
                    'Char hinzufügen
                    parseString &= parseCh
            End Select

        Next

        'Letzten Wert ebenfalls verarbeiten
        'Trimmen
        parseString = parseString.Trim

        'ParseToken -> Boolean
        Return Me.ParseToken(parseString)

    End Function

    ''' <summary>
    ''' The first character is the address letter, matched case-insensitively, and the rest is its
    ''' value. A repeated letter overwrites the earlier one, so "X1 X2" keeps 2.
    ''' </summary>
    Private Function ParseToken(Token As String) As Boolean

        'Die einzelnen Bestandteile in Arbeitsschritt auf Basis der Adresszeichen abspeichern
        Dim AddressChar As Char
        Dim Wert As String

        'Leeres Token aus doppelten, führenden oder abschließenden Leerzeichen
        If Token = "" Then Return True

        AddressChar = CChar(UCase(Left(Token, 1)))
        Wert = Mid(Token, 2)

        ' Every letter that ToString writes is accepted; a comment line is taken by Parse.
        Try
            Select Case AddressChar
                Case "N"
                    Me.SatzNr.Value = Wert
                Case "M"
                    Me.MCode.Value = Wert
                Case "G"
                    Me.GCode.Value = Wert
                Case "T"
                    Me.Tool.Value = Wert
                Case "X"
                    Me.PointX.Value = Wert
                Case "Y"
                    Me.PointY.Value = Wert
                Case "Z"
                    Me.PointZ.Value = Wert
                Case "I"
                    Me.PointI.Value = Wert
                Case "J"
                    Me.PointJ.Value = Wert
                Case "K"
                    Me.PointK.Value = Wert
                Case "F"
                    Me.Vorschub.Value = Wert
                Case "S"
                    Me.Spindel.Value = Wert
                Case "R"
                    Me.Radius.Value = Wert
                Case "A"
                    Me.WinkelYA.Value = Wert
                Case "B"
                    Me.WinkelXB.Value = Wert
                Case "U"
                    Me.PointU.Value = Wert
                Case "V"
                    Me.PointV.Value = Wert
                Case "W"
                    Me.PointW.Value = Wert
                Case Else
                    ' A modal message box is shown for each rejected token, and parsing of the line
                    ' stops.
                    MsgBox("Unbekante Anweisung im Quelltext gefunden: " & Token & " in Zeile " & Me.SatzNr.ToString, MsgBoxStyle.Critical)
                    Return False
            End Select
        Catch ex As FormatException
            'Wert ist keine Zahl
            Return False
        End Try

        Return True

    End Function

End Class
