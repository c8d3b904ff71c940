''' <summary>
''' Holds one route record: identifiers for its configuration and truck, an optional order, and
''' departure and reception dates and times. It also carries matching reference objects and a
''' collection of detail records. The constructor creates only the detail set, so Camion and
''' RutaConfiguracion start as Nothing. No setter updates a related property.
''' </summary>
Public Class Ruta

    Public Sub New()
        ' Only collection property, created empty here so callers can add details at once.
        ' Assigning Nothing through the setter removes that guarantee.
        Me.RutaDetalle = New HashSet(Of RutaDetalle)()
    End Sub

    Public Property IdRuta() As String
        Get
            Return m_IdRuta
        End Get
        Set(ByVal value As String)
            m_IdRuta = Value
        End Set
    End Property
    Private m_IdRuta As String

    ''' <summary>
    ''' String identifier kept apart from the RutaConfiguracion object. Setting either leaves the
    ''' other as it was, and the same holds for IdCamion and Camion.
    ''' </summary>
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

    Public Property Orden() As Nullable(Of Integer)
        Get
            Return m_Orden
        End Get
        Set(ByVal value As Nullable(Of Integer))
            m_Orden = Value
        End Set
    End Property
    Private m_Orden As Nullable(Of Integer)

    Public Property IdCamion() As String
        Get
            Return m_IdCamion
        End Get
        Set(ByVal value As String)
            m_IdCamion = Value
        End Set
    End Property
    Private m_IdCamion As String

    ''' <summary>
    ''' Date and time of departure are held in two separate Nullable(Of Date) fields, and nothing
    ''' here combines them or checks that both are present. The reception pair works the same way.
    ''' </summary>
    Public Property FechaSalida() As Nullable(Of Date)
        Get
            Return m_FechaSalida
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_FechaSalida = Value
        End Set
    End Property
    Private m_FechaSalida As Nullable(Of Date)

    Public Property HoraSalida() As Nullable(Of Date)
        Get
            Return m_HoraSalida
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_HoraSalida = Value
        End Set
    End Property
    Private m_HoraSalida As Nullable(Of Date)

    Public Property FechaRecepcion() As Nullable(Of Date)
        Get
            Return m_FechaRecepcion
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_FechaRecepcion = Value
        End Set
    End Property
    Private m_FechaRecepcion As Nullable(Of Date)

    Public Property HoraRecepcion() As Nullable(Of Date)
        Get
            Return m_HoraRecepcion
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_HoraRecepcion = Value
        End Set
    End Property
    Private m_HoraRecepcion As Nullable(Of Date)

    Public Overridable Property Camion() As Camion
        Get
            Return m_Camion
        End Get
        Set(ByVal value As Camion)
            m_Camion = Value
        End Set
    End Property
    Private m_Camion As Camion

    Public Overridable Property RutaConfiguracion() As RutaConfiguracion
        Get
            Return m_RutaConfiguracion
        End Get
        Set(ByVal value As RutaConfiguracion)
            m_RutaConfiguracion = Value
        End Set
    End Property
    Private m_RutaConfiguracion As RutaConfiguracion

    ''' <summary>
    ''' This class does not keep it in step with RutaConfiguracion.Ruta or any other reverse link;
    ''' both sides are set independently.
    ''' </summary>
    Public Overridable Property RutaDetalle() As ICollection(Of RutaDetalle)
        Get
            Return m_RutaDetalle
        End Get
        Set(ByVal value As ICollection(Of RutaDetalle))
            m_RutaDetalle = Value
        End Set
    End Property
    Private m_RutaDetalle As ICollection(Of RutaDetalle)

End Class
