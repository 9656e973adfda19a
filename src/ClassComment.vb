''' <summary>
''' Dateiname           : ClassComment.vb
'''
''' Beschreibung        : Klasse für Kommentare
''' created             : 29.06.2017
'''
'''
''' Historie: 
''' </summary>
''' 

Public Class ClassComment

    Private _Value As Object
    Private _ID As String

    Public Sub New()
        ' The % prefix is what Arbeitsschritt.Parse reads as a whole comment line, so ToString
        ' output parses back as a comment.
        _ID = "%"
    End Sub

    Public Property Value As Object
        Set(ByVal value As Object)
            _Value = value
        End Set
        Get
            Return _Value
        End Get
    End Property

    ''' <summary>
    ''' Any value other than Nothing counts as valid, and a valid comment makes
    ''' Arbeitsschritt.ToString leave out every address letter.
    ''' </summary>
    Public ReadOnly Property IsValid As Boolean
        Get
            If _Value Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return _ID & Value
    End Function

End Class
