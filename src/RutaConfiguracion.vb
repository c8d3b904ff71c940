''' <summary>
''' Holds one route configuration: its name, type and frequency identifiers, its warehouse
''' identifier and an optional order. It also holds the related routes, details, trucks, branches
''' and orders, each as a collection. The constructor creates those five collections as empty
''' HashSets. The three single-object references, TipoFrecuencia, TipoRuta and Almacen, stay Nothing
''' until assigned. No setter keeps an identifier and its matching object in agreement.
''' </summary>
Public Class RutaConfiguracion

    ''' <summary>
    ''' Creates the five collections, leaving the single-object references Nothing and the String
    ''' and nullable fields at Nothing.
    ''' </summary>
    Public Sub New()
        ' Each set starts empty, and adding the same instance twice keeps one entry. Setters
        ' accept any ICollection, including Nothing, which ends the guarantee that these
        ' properties can be added to directly.
        Me.Ruta = New HashSet(Of Ruta)()
        Me.RutaConfiguracionDetalle = New HashSet(Of RutaConfiguracionDetalle)()
        Me.RutaConfiguracionCamion = New HashSet(Of RutaConfiguracionCamion)()
        Me.Sucursal = New HashSet(Of Sucursal)()
        Me.Pedido = New HashSet(Of Pedido)()
    End Sub

    Public Property IdRutaConfiguracion() As String
        Get
            Return m_IdRutaConfiguracion
        End Get
        Set(ByVal value As String)
            m_IdRutaConfiguracion = Value
        End Set
    End Property
    Private m_IdRutaConfiguracion As String

    Public Property Nombre() As String
        Get
            Return m_Nombre
        End Get
        Set(ByVal value As String)
            m_Nombre = Value
        End Set
    End Property
    Private m_Nombre As String

    Public Property IdTipoRuta() As String
        Get
            Return m_IdTipoRuta
        End Get
        Set(ByVal value As String)
            m_IdTipoRuta = Value
        End Set
    End Property
    Private m_IdTipoRuta As String

    Public Property IdTipoFrecuencia() As String
        Get
            Return m_IdTipoFrecuencia
        End Get
        Set(ByVal value As String)
            m_IdTipoFrecuencia = Value
        End Set
    End Property
    Private m_IdTipoFrecuencia As String

    ''' <summary>
    ''' Warehouse identifier, independent of the Almacen property; assigning one does not update the
    ''' other.
    ''' </summary>
    Public Property IdAlmacen() As String
        Get
            Return m_IdAlmacen
        End Get
        Set(ByVal value As String)
            m_IdAlmacen = Value
        End Set
    End Property
    Private m_IdAlmacen As String

    ''' <summary>
    ''' Nullable, so an unset order (Nothing) is distinct from 0. No check is applied to a value
    ''' that is present.
    ''' </summary>
    Public Property Orden() As Nullable(Of Integer)
        Get
            Return m_Orden
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_Orden = Value
        End Set
    End Property
    Private m_Orden As Nullable(Of Integer)

    ''' <summary>
    ''' Adding a Ruta here does not set that route's RutaConfiguracion or IdRutaConfiguracion, and
    ''' setting those on a Ruta does not add it here.
    ''' </summary>
    Public Overridable Property Ruta() As ICollection(Of Ruta)
        Get
            Return m_Ruta
        End Get
        Set(ByVal value As ICollection(Of Ruta))
            m_Ruta = Value
        End Set
    End Property
    Private m_Ruta As ICollection(Of Ruta)

    ''' <summary>
    ''' IdTipoFrecuencia and IdTipoRuta are separate Strings. Assigning these objects leaves those
    ''' identifiers unchanged, so both must be set to agree.
    ''' </summary>
    Public Overridable Property TipoFrecuencia() As TipoFrecuencia
        Get
            Return m_TipoFrecuencia
        End Get
        Set(ByVal value As TipoFrecuencia)
            m_TipoFrecuencia = Value
        End Set
    End Property
    Private m_TipoFrecuencia As TipoFrecuencia

    Public Overridable Property TipoRuta() As TipoRuta
        Get
            Return m_TipoRuta
        End Get
        Set(ByVal value As TipoRuta)
            m_TipoRuta = Value
        End Set
    End Property
    Private m_TipoRuta As TipoRuta

    Public Overridable Property RutaConfiguracionDetalle() As ICollection(Of RutaConfiguracionDetalle)
        Get
            Return m_RutaConfiguracionDetalle
        End Get
        Set(ByVal value As ICollection(Of RutaConfiguracionDetalle))
            m_RutaConfiguracionDetalle = Value
        End Set
    End Property
    Private m_RutaConfiguracionDetalle As ICollection(Of RutaConfiguracionDetalle)

    Public Overridable Property RutaConfiguracionCamion() As ICollection(Of RutaConfiguracionCamion)
        Get
            Return m_RutaConfiguracionCamion
        End Get
        Set(ByVal value As ICollection(Of RutaConfiguracionCamion))
            m_RutaConfiguracionCamion = Value
        End Set
    End Property
    Private m_RutaConfiguracionCamion As ICollection(Of RutaConfiguracionCamion)

    Public Overridable Property Almacen() As Almacen
        Get
            Return m_Almacen
        End Get
        Set(ByVal value As Almacen)
            m_Almacen = Value
        End Set
    End Property
    Private m_Almacen As Almacen

    Public Overridable Property Sucursal() As ICollection(Of Sucursal)
        Get
            Return m_Sucursal
        End Get
        Set(ByVal value As ICollection(Of Sucursal))
            m_Sucursal = Value
        End Set
    End Property
    Private m_Sucursal As ICollection(Of Sucursal)

    ''' <summary>
    ''' Last of the five collections made in New. A new collection property needs a matching
    ''' constructor line, or it starts as Nothing.
    ''' </summary>
    Public Overridable Property Pedido() As ICollection(Of Pedido)
        Get
            Return m_Pedido
        End Get
        Set(ByVal value As ICollection(Of Pedido))
            m_Pedido = Value
        End Set
    End Property
    Private m_Pedido As ICollection(Of Pedido)

End Class
