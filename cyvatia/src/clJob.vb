''' <summary>
''' Holds one job's details, with nearly every field stored as a string and an integer count that
''' defaults to 1. Most setters store the value as given. The Xmm, Ymm and Margin setters first pass
''' the value through ConvertToMm, which reads the shared strSizeMode, so that value must be set
''' before these properties are assigned. The stored size values are therefore whole-millimetre
''' strings, not what the caller typed.
''' </summary>
Public Class clJob
    Dim _Xmm As String = String.Empty
    Dim _Ymm As String = String.Empty
    Dim _MolId As String = String.Empty
    Dim _Mol2Id As String = String.Empty
    Dim _Mount As String = String.Empty
    Dim _MountCol As String = String.Empty
    Dim _Glass As String = String.Empty
    Dim _Sundries As String = String.Empty
    Dim _Quantity As String = String.Empty
    Dim _Quantity2 As String = String.Empty
    Dim _Discount As String = String.Empty
    Dim _Price As String = String.Empty
    Dim _Description As String = String.Empty
    Dim _Notes As String = String.Empty
    Dim _Margin As String = String.Empty
    ''' <summary>
    ''' Unlike the string fields, this count starts at 1 rather than empty.
    ''' </summary>
    Dim _Number As Integer = 1
    Dim _Location As String = String.Empty
    Dim _ItemImage As String = String.Empty

    Public Property Xmm() As String
        Get
            Return _Xmm
        End Get
        Set(ByVal value As String)
            ' ConvertToMm takes value ByRef and rewrites it in place, so _Xmm receives the
            ' millimetre string. For example, "2" in Inches mode becomes "51".
            ConvertToMm(value)
            _Xmm = value
        End Set
    End Property

    Public Property Ymm() As String
        Get
            Return _Ymm
        End Get
        Set(ByVal value As String)
            ' Converted the same way as Xmm. For example, "3" in Cm mode is stored as "30".
            ConvertToMm(value)
            _Ymm = value
        End Set
    End Property

    Public Property MolID() As String
        Get
            Return _MolId
        End Get
        Set(ByVal value As String)
            _MolId = value
        End Set
    End Property

    Public Property Mol2Id() As String
        Get
            Return _Mol2Id
        End Get
        Set(ByVal value As String)
            _Mol2Id = value
        End Set
    End Property

    Public Property Mount() As String
        Get
            Return _Mount
        End Get
        Set(ByVal value As String)
            _Mount = value
        End Set
    End Property

    Public Property MountCol() As String
        Get
            Return _MountCol
        End Get
        Set(ByVal value As String)
            _MountCol = value
        End Set
    End Property

    Public Property Glass() As String
        Get
            Return _Glass
        End Get
        Set(ByVal value As String)
            _Glass = value
        End Set
    End Property

    Public Property Sundries() As String
        Get
            Return _Sundries
        End Get
        Set(ByVal value As String)
            _Sundries = value
        End Set
    End Property

    Public Property Quantity() As String
        Get
            Return _Quantity
        End Get
        Set(ByVal value As String)
            _Quantity = value
        End Set
    End Property

    Public Property Quantity2() As String
        Get
            Return _Quantity2
        End Get
        Set(ByVal value As String)
            _Quantity2 = value
        End Set
    End Property

    Public Property Discount() As String
        Get
            Return _Discount
        End Get
        Set(ByVal value As String)
            _Discount = value
        End Set
    End Property

    Public Property Price() As String
        Get
            Return _Price
        End Get
        Set(ByVal value As String)
            _Price = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = value
        End Set
    End Property

    Public Property Margin() As String
        Get
            Return _Margin
        End Get
        Set(ByVal value As String)
            ' The margin is also stored in millimetres, so it stays in the same unit as Xmm and
            ' Ymm.
            ConvertToMm(value)
            _Margin = value
        End Set
    End Property

    Public Property Number() As Integer
        Get
            Return _Number
        End Get
        Set(ByVal value As Integer)
            _Number = value
        End Set
    End Property

    Public Property Location() As String
        Get
            Return _Location
        End Get
        Set(ByVal value As String)
            _Location = value
        End Set
    End Property

    Public Property ItemImage() As String
        Get
            Return _ItemImage
        End Get
        Set(ByVal value As String)
            _ItemImage = value
        End Set
    End Property


    ''' <summary>
    ''' Converts num to whole millimetres according to strSizeMode. Inches are multiplied by 25.4,
    ''' Cm by 10, and Mm is only rounded. CInt rounds halves to even, so "0.25" inches (6.35) gives
    ''' "6" and "12.5" mm gives "12". A mode matching no case leaves result at 0, so "0" is stored.
    ''' Blank or non-numeric text makes CSng/CInt throw before the caller's field is assigned, which
    ''' leaves the old value.
    ''' </summary>
    Private Sub ConvertToMm(ByRef num As String)
        Dim result As Integer
        Select Case strSizeMode
            Case "Inches"
                ' CSng parses using the current culture's decimal separator.
                result = CInt(CSng(num) * 25.4)
            Case "Cm"
                result = CInt(CSng(num) * 10)
            Case "Mm"
                result = CInt(num)
        End Select
        ' Overwrites the caller's variable, because the parameter is ByRef.
        num = CStr(result)
    End Sub

End Class
