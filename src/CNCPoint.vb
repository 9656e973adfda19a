''' <summary>
''' Dateiname           : CNCPoint.vb
'''
''' Beschreibung        : Klasse für Wegpunkte
''' created             : 29.06.2017
'''
'''
''' Historie: 
''' </summary>
''' 

Public Class CNCPoint

    Private _X As Double
    Private _Y As Double
    Private _Z As Double

    Public Sub New()
        'Konstruktor
    End Sub

    ''' <summary>
    ''' This constructor leaves Z at 0, the Double default.
    ''' </summary>
    Public Sub New(ByVal X As Double, ByVal Y As Double)
        'Konstruktor
        _X = X
        _Y = Y
    End Sub

    Public Property X As Double
        Set(value As Double)
            _X = value
        End Set
        Get
            Return _X
        End Get
    End Property

    Public Property Y As Double
        Set(value As Double)
            _Y = value
        End Set
        Get
            Return _Y
        End Get
    End Property

    Public Property Z As Double
        Set(value As Double)
            _Z = value
        End Set
        Get
            Return _Z
        End Get
    End Property

    Public Overrides Function ToString() As String

        ' Only X and Y are written, separated by a tab, so Z never appears in the text; the
        ' Doubles are converted with the current culture, so 1.5 may come out as "1,5".
        Return _X & vbTab & _Y

    End Function

End Class
