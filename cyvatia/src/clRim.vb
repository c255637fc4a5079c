''' <summary>
''' Holds the data for one rim entry: its MolId, cost per metre, width, stock, quantity, waste and a
''' Current flag. The properties are plain get/set with no validation. Reset returns every field to
''' empty, zero or False, so one instance can be cleared and reused. Quantity and Width are Single,
''' so they keep fractions, while Stock and Waste are whole numbers.
''' </summary>
Public Class clRim
    Dim _MolId As String = String.Empty
    Dim _CostMtr As Single
    Dim _Width As Single
    Dim _Stock As Integer
    Dim _Quantity As Single
    Dim _Waste As Integer
    Dim _Current As Boolean = False

    ''' <summary>
    ''' Clears all seven fields to the same values a new instance starts with.
    ''' </summary>
    Public Sub Reset()
        _MolId = ""
        _CostMtr = 0
        _Waste = 0
        _Width = 0
        _Stock = 0
        _Quantity = 0
        _Current = False
    End Sub

    Public Property CostPerMtr() As Single
        Get
            Return _CostMtr
        End Get
        Set(ByVal value As Single)
            _CostMtr = value
        End Set
    End Property

    Public Property Current() As Boolean
        Get
            Return _Current
        End Get
        Set(ByVal value As Boolean)
            _Current = value
        End Set
    End Property

    Public Property MolId() As String
        Get
            Return _MolId
        End Get
        Set(ByVal value As String)
            _MolId = value
        End Set
    End Property

    Public Property Quantity() As Single
        Get
            Return _Quantity
        End Get
        Set(ByVal value As Single)
            _Quantity = value
        End Set
    End Property

    Public Property Stock() As Integer
        Get
            Return _Stock
        End Get
        Set(ByVal value As Integer)
            _Stock = value
        End Set
    End Property

    Public Property Waste() As Integer
        Get
            Return _Waste
        End Get
        Set(ByVal value As Integer)
            _Waste = value
        End Set
    End Property

    Public Property Width() As Single
        Get
            Return _Width
        End Get
        Set(ByVal value As Single)
            _Width = value
        End Set
    End Property

End Class
