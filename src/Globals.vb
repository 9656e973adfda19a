''' <summary>
''' Dateiname           : Globals.vb
'''
''' Beschreibung        : Formate der Adressbuchstaben, Dateifilter, Webadresse und Programm-Info
''' </summary>
Public Module Globals

    'Formate der Adressbuchstaben (AddressLetter.ToString)
    Public Const formatSatz As String = "0"
    Public Const formatM As String = "0"
    Public Const formatG As String = "0"
    Public Const formatKoordinaten As String = "0.0000"
    Public Const formatRadius As String = "0.0000"
    Public Const formatSpindel As String = "0"
    Public Const formatVorschub As String = "0.###"
    Public Const formatTool As String = "0"

    Public Const dlgOpenFilter As String = "CNC-Programme (*.nc;*.cnc;*.tap;*.txt)|*.nc;*.cnc;*.tap;*.txt|Alle Dateien (*.*)|*.*"

    Public Const urlInfo As String = "http://www.garvalio.de"

    Public Const LicInfo As String = "Demoversion" & vbCrLf & "(nicht lizenziert)"

    ''' <summary>
    ''' Die Version des Programms selbst.
    ''' </summary>
    Public Function GetVersionString() As String
        Return System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
    End Function

End Module
