''' <summary>
''' Holds one product record as plain properties backed by private fields, plus references to its
''' category and to collections of related records. The constructor fills each of the seven
''' collection properties with an empty HashSet, so a new instance can take added items at once,
''' while Categoria stays Nothing until assigned. No getter or setter checks or changes a value, and
''' no setter touches another property. Identifier fields such as IdCategoria and their matching
''' reference objects therefore agree only if the calling code sets both.
''' </summary>
Public Class Producto

    ''' <summary>
    ''' Builds the empty related-record sets. Scalar properties keep their type defaults: 0 for
    ''' Integers, False for Booleans, Nothing for Strings and nullable values.
    ''' </summary>
    Public Sub New()
        ' Each set starts empty. Because these are HashSets, adding the same instance twice keeps
        ' a single entry. A setter can later swap any of them for another ICollection or for
        ' Nothing, and after that the non-Nothing state no longer holds.
        Me.Etiqueta = New HashSet(Of Etiqueta)()
        Me.EtiquetaJob = New HashSet(Of EtiquetaJob)()
        Me.InventarioTag = New HashSet(Of InventarioTag)()
        Me.MovimientoAlmacen = New HashSet(Of MovimientoAlmacen)()
        Me.PedidoProducto = New HashSet(Of PedidoProducto)()
        Me.TagSinVerificar = New HashSet(Of TagSinVerificar)()
        Me.Tag = New HashSet(Of Tag)()
    End Sub

    ''' <summary>
    ''' Integer identifier, 0 on a fresh instance; nothing in this class assigns it.
    ''' </summary>
    Public Property IdProducto() As Integer
        Get
            Return m_IdProducto
        End Get
        Set(ByVal value As Integer)
            m_IdProducto = Value
        End Set
    End Property
    Private m_IdProducto As Integer

    Public Property Codigo() As String
        Get
            Return m_Codigo
        End Get
        Set(ByVal value As String)
            m_Codigo = Value
        End Set
    End Property
    Private m_Codigo As String

    Public Property Nombre() As String
        Get
            Return m_Nombre
        End Get
        Set(ByVal value As String)
            m_Nombre = Value
        End Set
    End Property
    Private m_Nombre As String

    ''' <summary>
    ''' Category identifier stored as a String and independent of the Categoria property. Assigning
    ''' a Categoria object does not fill this field, and changing this field does not replace the
    ''' object.
    ''' </summary>
    Public Property IdCategoria() As String
        Get
            Return m_IdCategoria
        End Get
        Set(ByVal value As String)
            m_IdCategoria = Value
        End Set
    End Property
    Private m_IdCategoria As String

    Public Property IdStatus() As String
        Get
            Return m_IdStatus
        End Get
        Set(ByVal value As String)
            m_IdStatus = Value
        End Set
    End Property
    Private m_IdStatus As String

    Public Property Barcode() As String
        Get
            Return m_Barcode
        End Get
        Set(ByVal value As String)
            m_Barcode = Value
        End Set
    End Property
    Private m_Barcode As String

    Public Property Caducidad() As Boolean
        Get
            Return m_Caducidad
        End Get
        Set(ByVal value As Boolean)
            m_Caducidad = Value
        End Set
    End Property
    Private m_Caducidad As Boolean

    ''' <summary>
    ''' Stored separately from Caducidad. Any Integer is kept as given, including 0 or a negative
    ''' value, even when Caducidad is False.
    ''' </summary>
    Public Property DiasCaducidad() As Integer
        Get
            Return m_DiasCaducidad
        End Get
        Set(ByVal value As Integer)
            m_DiasCaducidad = Value
        End Set
    End Property
    Private m_DiasCaducidad As Integer

    Public Property Refrigeracion() As Boolean
        Get
            Return m_Refrigeracion
        End Get
        Set(ByVal value As Boolean)
            m_Refrigeracion = Value
        End Set
    End Property
    Private m_Refrigeracion As Boolean

    Public Property NombreEtiqueta() As String
        Get
            Return m_NombreEtiqueta
        End Get
        Set(ByVal value As String)
            m_NombreEtiqueta = Value
        End Set
    End Property
    Private m_NombreEtiqueta As String

    Public Property UtilizaTagRFID() As Boolean
        Get
            Return m_UtilizaTagRFID
        End Get
        Set(ByVal value As Boolean)
            m_UtilizaTagRFID = Value
        End Set
    End Property
    Private m_UtilizaTagRFID As Boolean

    ''' <summary>
    ''' Like DiasCaducidad, any Integer is stored without a range check, whether or not
    ''' UtilizaTagRFID is True. A new instance starts at 0.
    ''' </summary>
    Public Property ProductosPorTagRFID() As Integer
        Get
            Return m_ProductosPorTagRFID
        End Get
        Set(ByVal value As Integer)
            m_ProductosPorTagRFID = Value
        End Set
    End Property
    Private m_ProductosPorTagRFID As Integer

    ''' <summary>
    ''' Each Nullable(Of Boolean) seal flag has three states. Nothing means no value was set, which
    ''' is distinct from False. In Visual Basic, comparing Nothing with = yields Nothing rather than
    ''' False, so callers should test HasValue or use GetValueOrDefault.
    ''' </summary>
    Public Property TagSello() As Nullable(Of Boolean)
        Get
            Return m_TagSello
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            m_TagSello = Value
        End Set
    End Property
    Private m_TagSello As Nullable(Of Boolean)

    ''' <summary>
    ''' Free-text companions to TagSello. They are stored as given, with no link to whether TagSello
    ''' is True, False or Nothing.
    ''' </summary>
    Public Property TagSelloDescripcion() As String
        Get
            Return m_TagSelloDescripcion
        End Get
        Set(ByVal value As String)
            m_TagSelloDescripcion = Value
        End Set
    End Property
    Private m_TagSelloDescripcion As String

    Public Property TagSelloIngredientes() As String
        Get
            Return m_TagSelloIngredientes
        End Get
        Set(ByVal value As String)
            m_TagSelloIngredientes = Value
        End Set
    End Property
    Private m_TagSelloIngredientes As String

    Public Property TagSelloExcesoAzucar() As Nullable(Of Boolean)
        Get
            Return m_TagSelloExcesoAzucar
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            m_TagSelloExcesoAzucar = Value
        End Set
    End Property
    Private m_TagSelloExcesoAzucar As Nullable(Of Boolean)

    Public Property TagSelloContieneCafeina() As Nullable(Of Boolean)
        Get
            Return m_TagSelloContieneCafeina
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            m_TagSelloContieneCafeina = Value
        End Set
    End Property
    Private m_TagSelloContieneCafeina As Nullable(Of Boolean)

    Public Property TagSelloExcesoGrasasSaturadas() As Nullable(Of Boolean)
        Get
            Return m_TagSelloExcesoGrasasSaturadas
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            m_TagSelloExcesoGrasasSaturadas = Value
        End Set
    End Property
    Private m_TagSelloExcesoGrasasSaturadas As Nullable(Of Boolean)

    ''' <summary>
    ''' Plain String with no relationship enforced here to the Boolean excess flags around it.
    ''' </summary>
    Public Property TagSelloTipo() As String
        Get
            Return m_TagSelloTipo
        End Get
        Set(ByVal value As String)
            m_TagSelloTipo = Value
        End Set
    End Property
    Private m_TagSelloTipo As String

    Public Property TagSelloExcesoCalorias() As Nullable(Of Boolean)
        Get
            Return m_TagSelloExcesoCalorias
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            m_TagSelloExcesoCalorias = Value
        End Set
    End Property
    Private m_TagSelloExcesoCalorias As Nullable(Of Boolean)

    Public Property TagSelloExcesoSodio() As Nullable(Of Boolean)
        Get
            Return m_TagSelloExcesoSodio
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            m_TagSelloExcesoSodio = Value
        End Set
    End Property
    Private m_TagSelloExcesoSodio As Nullable(Of Boolean)

    ''' <summary>
    ''' Overridable lets a derived class replace this getter and setter; the base versions only read
    ''' and write the field. The constructor does not create a Categoria, so it reads Nothing until
    ''' set.
    ''' </summary>
    Public Overridable Property Categoria() As Categoria
        Get
            Return m_Categoria
        End Get
        Set(ByVal value As Categoria)
            m_Categoria = Value
        End Set
    End Property
    Private m_Categoria As Categoria

    ''' <summary>
    ''' Typed as ICollection, so any collection type can be assigned. The HashSet from the
    ''' constructor is only the starting instance, and replacing it drops whatever the old set held
    ''' from this object's view.
    ''' </summary>
    Public Overridable Property Etiqueta() As ICollection(Of Etiqueta)
        Get
            Return m_Etiqueta
        End Get
        Set(ByVal value As ICollection(Of Etiqueta))
            m_Etiqueta = Value
        End Set
    End Property
    Private m_Etiqueta As ICollection(Of Etiqueta)

    Public Overridable Property EtiquetaJob() As ICollection(Of EtiquetaJob)
        Get
            Return m_EtiquetaJob
        End Get
        Set(ByVal value As ICollection(Of EtiquetaJob))
            m_EtiquetaJob = Value
        End Set
    End Property
    Private m_EtiquetaJob As ICollection(Of EtiquetaJob)

    Public Overridable Property InventarioTag() As ICollection(Of InventarioTag)
        Get
            Return m_InventarioTag
        End Get
        Set(ByVal value As ICollection(Of InventarioTag))
            m_InventarioTag = Value
        End Set
    End Property
    Private m_InventarioTag As ICollection(Of InventarioTag)

    Public Overridable Property MovimientoAlmacen() As ICollection(Of MovimientoAlmacen)
        Get
            Return m_MovimientoAlmacen
        End Get
        Set(ByVal value As ICollection(Of MovimientoAlmacen))
            m_MovimientoAlmacen = Value
        End Set
    End Property
    Private m_MovimientoAlmacen As ICollection(Of MovimientoAlmacen)

    Public Overridable Property PedidoProducto() As ICollection(Of PedidoProducto)
        Get
            Return m_PedidoProducto
        End Get
        Set(ByVal value As ICollection(Of PedidoProducto))
            m_PedidoProducto = Value
        End Set
    End Property
    Private m_PedidoProducto As ICollection(Of PedidoProducto)

    Public Overridable Property TagSinVerificar() As ICollection(Of TagSinVerificar)
        Get
            Return m_TagSinVerificar
        End Get
        Set(ByVal value As ICollection(Of TagSinVerificar))
            m_TagSinVerificar = Value
        End Set
    End Property
    Private m_TagSinVerificar As ICollection(Of TagSinVerificar)

    ''' <summary>
    ''' Last of the seven collections created in New. A new collection property added here needs a
    ''' matching line in the constructor, or it starts as Nothing.
    ''' </summary>
    Public Overridable Property Tag() As ICollection(Of Tag)
        Get
            Return m_Tag
        End Get
        Set(ByVal value As ICollection(Of Tag))
            m_Tag = Value
        End Set
    End Property
    Private m_Tag As ICollection(Of Tag)

End Class
