''' <summary>
''' Holds a record pairing a sale product code with a separate product code, plus optional slice and
''' small-cake counts and a cutting flag. Every member is a plain stored value with no checks and no
''' references to other objects.
''' </summary>
Public Class ProductoPan

    ''' <summary>
    ''' Creates nothing, so both codes start as Nothing, both counts start as Nothing and Cortar
    ''' starts False.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Property IdProductoPan() As Integer
        Get
            Return m_IdProductoPan
        End Get
        Set(ByVal value As Integer)
            m_IdProductoPan = Value
        End Set
    End Property
    Private m_IdProductoPan As Integer

    Public Property CodigoProductoVenta() As String
        Get
            Return m_CodigoProductoVenta
        End Get
        Set(ByVal value As String)
            m_CodigoProductoVenta = Value
        End Set
    End Property
    Private m_CodigoProductoVenta As String

    Public Property CodigoProductoPan() As String
        Get
            Return m_CodigoProductoPan
        End Get
        Set(ByVal value As String)
            m_CodigoProductoPan = Value
        End Set
    End Property
    Private m_CodigoProductoPan As String

    ''' <summary>
    ''' Nullable so that "not given" (Nothing) stays distinct from a count of 0. No range check is
    ''' applied to a value that is present.
    ''' </summary>
    Public Property Rebanadas() As Nullable(Of Integer)
        Get
            Return m_Rebanadas
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_Rebanadas = Value
        End Set
    End Property
    Private m_Rebanadas As Nullable(Of Integer)

    Public Property Quequitos() As Nullable(Of Integer)
        Get
            Return m_Quequitos
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_Quequitos = Value
        End Set
    End Property
    Private m_Quequitos As Nullable(Of Integer)

    ''' <summary>
    ''' Plain Boolean, False by default, stored with no link to the two counts.
    ''' </summary>
    Public Property Cortar() As Boolean
        Get
            Return m_Cortar
        End Get
        Set(ByVal value As Boolean)
            m_Cortar = Value
        End Set
    End Property
    Private m_Cortar As Boolean

End Class
