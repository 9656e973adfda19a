''' <summary>
''' Dateiname           : AddressLetter.vb
'''
''' Beschreibung        : Klasse für einen Adressbuchstaben (M, G, X, N...)
''' created             : 26.06.2017
'''
''' Historie:
''' </summary>

Public Class AddressLetter

    Private _AddressLetter As String = "-"
    Private _Value As Object = Nothing
    Private _Format As String = "0.0000"

    Public Sub New(ByVal Letter As String)

        'Konstruktor
        MyBase.New()
        _AddressLetter = Letter.ToUpper

    End Sub

    Public Sub New(ByVal Letter As String, FormatString As String)

        'Konstruktor
        MyBase.New()
        _AddressLetter = Letter.ToUpper
        _Format = FormatString

    End Sub

    Public Property Value As Object
        Get
            Return _Value
        End Get
        Set(value As Object)

            'Bei Doublewerten das Dezimaltrennzeichen sichern um Konvertierungsprobleme
            'bei Strings zu umgehen
            'Somit können sowohl Zahleneingaben als Double als auch als String erfolgen

            If VarType(value) = VariantType.String Then
                ' Commas become dots and the invariant culture reads the value, so a comma and a dot
                ' both work whatever the current culture. An empty or non-numeric string throws a
                ' FormatException instead of leaving the value unset.
                value = CStr(value).Replace(",", ".")
                _Value = Double.Parse(value, Globalization.CultureInfo.InvariantCulture)
            Else
                ' Assigning Nothing stores 0 here, so a letter once set can never become invalid
                ' again.
                _Value = CDbl(value)
            End If

        End Set
    End Property

    ReadOnly Property IsValid As Boolean
        Get
            If _Value Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Property FormatString As String
        Get
            Return _Format
        End Get
        Set(value As String)
            _Format = value
        End Set
    End Property

    ''' <summary>
    ''' Copy with its own value, so setting one leaves the other unchanged.
    ''' </summary>
    Public Function Clone() As AddressLetter

        Return CType(Me.MemberwiseClone(), AddressLetter)

    End Function

    Public Overrides Function ToString() As String

        ' Commas from Format are turned back into dots, so output always uses a dot. For example,
        ' 12.5 with "0.0000" gives "X12.5000".
        Return _AddressLetter & Format(_Value, _Format).Replace(",", ".")

    End Function

End Class
