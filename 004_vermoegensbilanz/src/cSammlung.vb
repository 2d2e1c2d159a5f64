''' <summary>
''' Two small holder classes. One pairs two strings with an integer; the other pairs a string with a
''' Guid. All values come from the constructor and can be changed through properties. ToString
''' returns only Text1, so anything that displays an instance through ToString shows that text. It
''' hides the other values.
''' </summary>
Public Class cSSI
    Public Sub New(ByVal T1 As String, ByVal T2 As String, ByVal i As Integer)
        _s1 = T1 : _s2 = T2 : _i = i
    End Sub
    Private _s1 As String
    Public Property Text1() As String
        Get
            Return _s1
        End Get
        Set(ByVal Value As String)
            _s1 = Value
        End Set
    End Property

    Private _s2 As String
    Public Property Text2() As String
        Get
            Return _s2
        End Get
        Set(ByVal Value As String)
            _s2 = Value
        End Set
    End Property

    Private _i As Integer
    Public Property iZahl() As Integer
        Get
            Return _i
        End Get
        Set(ByVal Value As Integer)
            _i = Value
        End Set
    End Property

    ''' <summary>
    ''' Text2 and iZahl play no part here, so two instances with the same Text1 look identical
    ''' wherever ToString is used.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _s1
    End Function

End Class
Public Class cSG
    ''' <summary>
    ''' No value is checked. If T1 is Nothing, ToString also returns Nothing.
    ''' </summary>
    Public Sub New(ByVal T1 As String, ByVal g As System.Guid)
        _s1 = T1
        _g = g

    End Sub

    Private _s1 As String
    Public Property Text1() As String
        Get
            Return _s1
        End Get
        Set(ByVal Value As String)
            _s1 = Value
        End Set
    End Property

    Private _g As System.Guid
    Public Property gZahl() As System.Guid
        Get
            Return _g
        End Get
        Set(ByVal Value As System.Guid)
            _g = Value
        End Set
    End Property

    ''' <summary>
    ''' The Guid is left out of the display text; it can be read only through gZahl.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _s1
    End Function
End Class
