<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each job saves through the real context, then reads back in a new one through the navigations.
''' </summary>
Public Class Jobs

    ''' <summary>Each test starts on fresh SQLite files, made from the scripts that the library build ships.</summary>
    Public Sub New()
        ' Both database files are deleted and rebuilt before every test, so each Single() below
        ' sees only that test's rows; parallelization is off for the assembly because every test
        ' reuses these same file names, and File.Delete does nothing when a file is absent.
        For Each db In {(File:="almacen-test.db", Script:="AlraTecModel.sql"), (File:="produccion-test.db", Script:="AlraTecProduccionModel.sql")}
            IO.File.Delete(db.File)
            ' A plain SQLiteConnection outside Entity Framework creates the file on Open, and the
            ' whole script goes through one ExecuteNonQuery.
            Using c As New SQLiteConnection("data source=" & db.File), cmd = c.CreateCommand()
                c.Open()
                cmd.CommandText = IO.File.ReadAllText(IO.Path.Combine(AppContext.BaseDirectory, db.Script))
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Everything the lambda attaches goes in through one SaveChanges, and the context is then
    ''' disposed, so the reads that follow start with nothing tracked and must come from the file.
    ''' </summary>
    Private Shared Sub Save(add As Action(Of AlraTecEntities))
        Using db As New AlraTecEntities()
            add(db)
            db.SaveChanges()
        End Using
    End Sub

    ''' <summary>A property or navigation that the model leaves out is silently not saved, or stays empty.</summary>
    <Fact>
    Public Sub EverySetHoldsEveryPropertyOfItsClass()
        For Each context As DbContext In {New AlraTecEntities(), New AlraTecProduccionEntities()}
            Using context
                ' The conceptual container holds the entity sets, and Single expects each model to
                ' have exactly one.
                Dim container = CType(context, IObjectContextAdapter).ObjectContext.MetadataWorkspace.GetItems(Of EntityContainer)(DataSpace.CSpace).Single()
                ' DeclaredOnly leaves out DbContext's own public properties such as Database, so
                ' each remaining property is expected to be a DbSet with one type argument.
                For Each setProperty In context.GetType().GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
                    Dim entityClass = setProperty.PropertyType.GetGenericArguments().Single()
                    ' The False argument makes the lookup case-sensitive, so every set name must
                    ' match its property name exactly.
                    Dim entity = container.GetEntitySetByName(setProperty.Name, False).ElementType
                    Assert.Equal(entityClass.Name, entity.Name)
                    ' Both name lists are sorted first, so order does not matter, but any name on
                    ' one side only fails; the model's members include navigations as well as
                    ' scalar properties.
                    Assert.Equal(entityClass.GetProperties().Select(Function(p) p.Name).Order(), entity.Members.Select(Function(m) m.Name).Order())
                Next
            End Using
        Next
    End Sub

    ''' <summary>
    ''' A user is saved with two profiles through the UsuarioPerfil link, then reached again from
    ''' the profile side.
    ''' </summary>
    <Fact>
    Public Sub UsersAndProfiles()
        Save(Sub(db)
                 Dim u As New Usuario With {.Usuario1 = "ana", .Status = New Status With {.IdStatus = "ACT"}}
                 ' Pedidos is set False on Admin while EntradaPT is never set, so the read side
                 ' can tell an explicit False from an unset value.
                 u.UsuarioPerfil.Add(New UsuarioPerfil With {.Perfil = New Perfil With {.Nombre = "Admin", .Administrador = True, .Pedidos = False}})
                 u.UsuarioPerfil.Add(New UsuarioPerfil With {.Perfil = New Perfil With {.Nombre = "Consulta", .Consultas = True}})
                 db.Usuario.Add(u)
             End Sub)
        Using db As New AlraTecEntities()
            Dim u = db.Usuario.Single()
            Assert.Equal(("ana", "ACT"), (u.Usuario1, u.Status.IdStatus))
            Dim admin = u.UsuarioPerfil.Single(Function(up) up.Perfil.Nombre = "Admin").Perfil
            Assert.True(admin.Administrador)
            Assert.False(admin.Pedidos)
            ' EntradaPT was never set and reads back as Nothing, not False.
            Assert.Null(admin.EntradaPT)
            ' Same rather than Equal: the context hands out one tracked instance per row, so the
            ' user reached back through the profile is the object read first.
            Assert.Same(u, admin.UsuarioPerfil.Single().Usuario)
            Assert.Equal(2, u.UsuarioPerfil.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ProductsAndLabels()
        Save(Sub(db)
                 ' DiasCaducidad 0 and TagSelloExcesoAzucar False check that zero and False
                 ' survive a save, while TagSelloContieneCafeina is left unset.
                 Dim p As New Producto With {.Codigo = "P1", .Categoria = New Categoria With {.IdCategoria = "PAN"}, .TagSello = True, .TagSelloExcesoAzucar = False, .DiasCaducidad = 0}
                 Dim job As New EtiquetaJob With {.Producto = p, .Cantidad = 2, .Fecha = New Date(2026, 12, 14, 6, 45, 10)}
                 ' Both labels use the same Producto object p as the job, so a single product row
                 ' is inserted and shared.
                 job.Etiqueta.Add(New Etiqueta With {.Folio = 1, .Producto = p})
                 job.Etiqueta.Add(New Etiqueta With {.Folio = 2, .Producto = p})
                 db.EtiquetaJob.Add(job)
                 db.Fecha.Add(New Fecha With {.Fecha1 = New Date(2026, 12, 14), .IdLote = "L1", .Tag = 7})
             End Sub)
        Using db As New AlraTecEntities()
            Dim p = db.Producto.Single()
            Assert.Equal("PAN", p.Categoria.IdCategoria)
            Assert.Equal({True, False, Nothing}, {p.TagSello, p.TagSelloExcesoAzucar, p.TagSelloContieneCafeina})
            Dim job = p.EtiquetaJob.Single()
            ' The whole value down to the seconds is compared, so the stored column must keep the
            ' time of day.
            Assert.Equal(New Date(2026, 12, 14, 6, 45, 10), job.Fecha)
            ' Folios are sorted because the loaded collection has no fixed order.
            Assert.Equal({1, 2}, job.Etiqueta.Select(Function(e) e.Folio).OrderBy(Function(f) f))
            ' Every label of the product leads back to the one job instance, which checks both of
            ' Etiqueta's foreign keys.
            Assert.All(p.Etiqueta, Sub(e) Assert.Same(job, e.EtiquetaJob))
            Assert.Equal(("L1", 7), (db.Fecha.Single().IdLote, db.Fecha.Single().Tag))
        End Using
    End Sub

    <Fact>
    Public Sub TagsThroughThePlant()
        Save(Sub(db)
                 Dim proceso As New TipoProceso With {.IdTipoProceso = "PT"}
                 ' The one Defecto object roto serves as the tag's own Defecto and as a TagDefecto
                 ' line, so it is inserted once and both references point at its row.
                 Dim roto As New Defecto With {.IdDefecto = "ROTO", .Almacen = New Almacen With {.IdAlmacen = "MERMA"}}
                 ' Status and Status1 are separate navigations on Tag; giving them different rows
                 ' lets the reads tell the two foreign keys apart.
                 Dim tag As New Tag With {.Tag1 = "E200", .TipoProceso = proceso, .Status = New Status With {.IdStatus = "ACT"}, .Status1 = New Status With {.IdStatus = "VER"},
                     .TipoLineaEmpaque = New TipoLineaEmpaque With {.IdLineaEmpaque = "L1", .AntenaPort = "5084"}, .Almacen = New Almacen With {.IdAlmacen = "PT"},
                     .TipoDevolucion = New TipoDevolucion With {.IdTipoDevolucion = "DEV", .TipoDevolucionCategoria = New TipoDevolucionCategoria With {.IdTipoDevolucionCategoria = "CAT"}},
                     .Defecto = roto, .SAPGoodsReceipt = True, .SAPGoodsReceiptDocNum = "1001", .FechaProductoTerminado = New Date(2026, 12, 1, 7, 30, 0), .Caducidad = False}
                 ' Both defect lines share the tag's proceso, so reading back from the process
                 ' finds both of them.
                 tag.TagDefecto.Add(New TagDefecto With {.Defecto = roto, .TipoProceso = proceso})
                 tag.TagDefecto.Add(New TagDefecto With {.Defecto = New Defecto With {.IdDefecto = "SUCIO"}, .TipoProceso = proceso})
                 db.Tag.Add(tag)
                 ' The tag's own Status and Status1 objects are reused here, so no second ACT or
                 ' VER row is created.
                 db.TagSinVerificar.Add(New TagSinVerificar With {.Tag = "E201", .TipoProceso = proceso, .Status = tag.Status, .Status1 = tag.Status1})
             End Sub)
        Using db As New AlraTecEntities()
            Dim tag = db.Tag.Single()
            Assert.Equal({"ACT", "VER"}, {tag.Status.IdStatus, tag.Status1.IdStatus})
            Assert.Equal(("ROTO", "MERMA"), (tag.Defecto.IdDefecto, tag.Defecto.Almacen.IdAlmacen))
            ' Only this tag points at ROTO through its Defecto, so that collection holds exactly
            ' this instance.
            Assert.Same(tag, tag.Defecto.Tag.Single())
            Assert.Equal({"ROTO", "SUCIO"}, tag.TagDefecto.Select(Function(d) d.Defecto.IdDefecto).OrderBy(Function(d) d))
            Assert.Same(tag, tag.TipoLineaEmpaque.Tag.Single())
            Assert.Equal(("5084", "CAT", "PT"), (tag.TipoLineaEmpaque.AntenaPort, tag.TipoDevolucion.TipoDevolucionCategoria.IdTipoDevolucionCategoria, tag.Almacen.IdAlmacen))
            ' SAPStockTransfer was never set and comes back as False.
            Assert.Equal({True, "1001", False}, {tag.SAPGoodsReceipt, tag.SAPGoodsReceiptDocNum, tag.SAPStockTransfer})
            Assert.Equal(New Date(2026, 12, 1, 7, 30, 0), tag.FechaProductoTerminado.Value)
            ' FechaTraspaso and Refrigeracion, never set, stay Nothing, while Caducidad was set
            ' False explicitly and reads back False.
            Assert.Null(tag.FechaTraspaso)
            Assert.False(tag.Caducidad)
            Assert.Null(tag.Refrigeracion)
            ' Both TagDefecto rows point at the shared proceso.
            Assert.Equal(2, tag.TipoProceso.TagDefecto.Count)
            ' The unverified tag is reached through the shared TipoProceso, and its Status1 is VER
            ' because it reuses tag.Status1.
            Assert.Equal("VER", tag.TipoProceso.TagSinVerificar.Single().Status1.IdStatus)
        End Using
    End Sub

    <Fact>
    Public Sub OrdersToBranches()
        Save(Sub(db)
                 Dim tienda As New TipoSucursal With {.IdTipoSucursal = "TIENDA"}
                 ' The branch is added through tienda's collection, so its IdTipoSucursal is taken
                 ' from tienda on save and reads back as TIENDA.
                 tienda.Sucursal.Add(New Sucursal With {.IdSucursal = "S1"})
                 ' Archivo and Chofer are created with no key, so the test later compares the
                 ' order's foreign keys with whatever keys those rows end up with.
                 Dim p As New Pedido With {.Folio = "P-1", .Archivo = New Archivo(), .Camion = New Camion With {.IdCamion = "C1"}, .Chofer = New Chofer(),
                     .Sucursal = tienda.Sucursal.Single(), .RutaConfiguracion = New RutaConfiguracion With {.IdRutaConfiguracion = "R1"}, .Status = New Status With {.IdStatus = "NUEVO"}}
                 ' The first line reuses the order's Sucursal and the second its Status, so no
                 ' extra rows are made.
                 p.PedidoProducto.Add(New PedidoProducto With {.Cantidad = 5, .Producto = New Producto With {.Codigo = "P1"}, .Sucursal = p.Sucursal})
                 p.PedidoProducto.Add(New PedidoProducto With {.Cantidad = 7, .Producto = New Producto With {.Codigo = "P2"}, .Status = p.Status})
                 ' The test expects this to be the quantity-5 line, as the read of p.Tag checks
                 ' below.
                 Dim linea = p.PedidoProducto.First()
                 ' Pedido has two Tag collections: tags added to Tag read back with Pedido set,
                 ' those added to Tag1 with Pedido1 set and Pedido Nothing.
                 p.Tag.Add(New Tag With {.Tag1 = "ASIGNADO", .PedidoProducto = linea, .Producto = linea.Producto})
                 p.Tag1.Add(New Tag With {.Tag1 = "TEMPORAL", .Producto = linea.Producto})
                 p.TagSinVerificar.Add(New TagSinVerificar With {.Tag = "E1", .Producto = linea.Producto})
                 db.TipoSucursal.Add(tienda)
                 db.Pedido.Add(p)
             End Sub)
        Using db As New AlraTecEntities()
            Dim p = db.Pedido.Single()
            Assert.Equal({"P1", "P2"}, p.PedidoProducto.Select(Function(l) l.Producto.Codigo).OrderBy(Function(c) c))
            ' Quantities 5 and 7 add up to 12.
            Assert.Equal(12, p.PedidoProducto.Sum(Function(l) l.Cantidad))
            Assert.Equal("ASIGNADO", p.Tag.Single().Tag1)
            Assert.Equal(5, p.Tag.Single().PedidoProducto.Cantidad)
            Assert.Same(p, p.Tag1.Single().Pedido1)
            Assert.Null(p.Tag1.Single().Pedido)
            Assert.Equal(("C1", "S1", "TIENDA", "NUEVO"), (p.Camion.IdCamion, p.Sucursal.IdSucursal, p.Sucursal.IdTipoSucursal, p.Status.IdStatus))
            ' The cast matches the order's Integer? IdChofer, so both tuples have one type.
            Assert.Equal((p.IdArchivo, p.IdChofer), (p.Archivo.IdArchivo, CType(p.Chofer.IdChofer, Integer?)))
            Assert.Same(p, p.RutaConfiguracion.Pedido.Single())
            Assert.Equal("E1", p.TagSinVerificar.Single().Tag)
            ' FechaEnvio and Sync, never set, stay Nothing.
            Assert.Null(p.FechaEnvio)
            Assert.Null(p.Sync)
        End Using
    End Sub

    <Fact>
    Public Sub Routes()
        Save(Sub(db)
                 ' Orden 0 checks that a zero survives, and the configuration brings new TipoRuta,
                 ' TipoFrecuencia and Almacen rows.
                 Dim config As New RutaConfiguracion With {.IdRutaConfiguracion = "R1", .Orden = 0, .TipoRuta = New TipoRuta With {.IdTipoRuta = "LOCAL"},
                     .TipoFrecuencia = New TipoFrecuencia With {.IdTipoFrecuencia = "DIARIA"}, .Almacen = New Almacen With {.IdAlmacen = "PT"}}
                 ' Each pass adds one detail, one truck link and one branch, two of each in all;
                 ' details and truck links have nothing set and take IdRutaConfiguracion from
                 ' config on save.
                 For Each s In {"S1", "S2"}
                     config.RutaConfiguracionDetalle.Add(New RutaConfiguracionDetalle())
                     config.RutaConfiguracionCamion.Add(New RutaConfiguracionCamion())
                     config.Sucursal.Add(New Sucursal With {.IdSucursal = s})
                 Next
                 ' The order is reached only through config and config only through ruta, yet
                 ' adding ruta to its set inserts the whole graph.
                 config.Pedido.Add(New Pedido With {.Folio = "P-1"})
                 Dim ruta As New Ruta With {.IdRuta = "RUTA-1", .RutaConfiguracion = config, .Camion = New Camion With {.IdCamion = "C1"}, .FechaSalida = New Date(2026, 12, 14)}
                 ruta.RutaDetalle.Add(New RutaDetalle())
                 ruta.RutaDetalle.Add(New RutaDetalle())
                 db.Ruta.Add(ruta)
             End Sub)
        Using db As New AlraTecEntities()
            Dim config = db.RutaConfiguracion.Single()
            Assert.Equal(0, config.Orden)
            Assert.Same(config, config.TipoRuta.RutaConfiguracion.Single())
            Assert.Same(config, config.TipoFrecuencia.RutaConfiguracion.Single())
            Assert.Equal("PT", config.Almacen.IdAlmacen)
            ' Both details read back with R1, taken from the collection they were added to.
            Assert.Equal({"R1", "R1"}, config.RutaConfiguracionDetalle.Select(Function(d) d.IdRutaConfiguracion))
            Assert.Equal(2, config.RutaConfiguracionCamion.Count)
            Assert.Equal({"S1", "S2"}, config.Sucursal.Select(Function(s) s.IdSucursal).OrderBy(Function(s) s))
            Assert.Equal("P-1", config.Pedido.Single().Folio)
            Dim ruta = config.Ruta.Single()
            Assert.Equal(("C1", New Date(2026, 12, 14)), (ruta.Camion.IdCamion, ruta.FechaSalida.Value))
            ' Ruta.Orden was never set and reads back as Nothing, unlike the configuration's Orden
            ' of 0.
            Assert.Null(ruta.Orden)
            Assert.Null(ruta.HoraSalida)
            Assert.Equal({"RUTA-1", "RUTA-1"}, ruta.RutaDetalle.Select(Function(d) d.IdRuta))
        End Using
    End Sub

    <Fact>
    Public Sub InventoryCounts()
        Save(Sub(db)
                 Dim tipoAlmacen As New TipoAlmacen With {.IdTipoAlmacen = "PT"}
                 tipoAlmacen.Almacen.Add(New Almacen With {.IdAlmacen = "A1"})
                 ' The Almacen comes from tipoAlmacen's collection and the TipoInventario points
                 ' at that same tipoAlmacen, so both paths lead to one warehouse row.
                 Dim inventario As New Inventario With {.Almacen = tipoAlmacen.Almacen.Single(), .Status = New Status With {.IdStatus = "ABIERTO"},
                     .TipoInventario = New TipoInventario With {.IdTipoInventario = "CICLICO", .TipoAlmacen = tipoAlmacen}}
                 inventario.InventarioTag.Add(New InventarioTag With {.Tag = "E1", .Cantidad = 10, .Producto = New Producto With {.Codigo = "P1"}})
                 ' Only E2 sets NoRegistrado; E1 leaves it unset and reads back False.
                 inventario.InventarioTag.Add(New InventarioTag With {.Tag = "E2", .NoRegistrado = True})
                 db.Inventario.Add(inventario)
             End Sub)
        Using db As New AlraTecEntities()
            Dim inventario = db.Inventario.Single()
            Assert.Same(inventario.Almacen, inventario.TipoInventario.TipoAlmacen.Almacen.Single())
            Assert.Equal(("A1", "PT", "ABIERTO"), (inventario.IdAlmacen, inventario.Almacen.IdTipoAlmacen, inventario.Status.IdStatus))
            Assert.Same(inventario, inventario.TipoInventario.Inventario.Single())
            ' Sorted by tag, index 0 is E1, the line holding the product and the quantity.
            Dim tags = inventario.InventarioTag.OrderBy(Function(t) t.Tag).ToList()
            Assert.Equal({"E1", "E2"}, tags.Select(Function(t) t.Tag))
            Assert.Equal({False, True}, tags.Select(Function(t) t.NoRegistrado))
            Assert.Equal(("P1", 10), (tags(0).Producto.Codigo, tags(0).Cantidad))
        End Using
    End Sub

    <Fact>
    Public Sub WarehouseMovements()
        ' Almacen fills IdAlmacenOrigen and Almacen1 fills IdAlmacenDestino, as the reads show;
        ' Cantidad 12.5 checks that a fractional amount is kept.
        Save(Sub(db) db.MovimientoAlmacen.Add(New MovimientoAlmacen With {.TipoMovimiento = New TipoMovimiento With {.IdTipoMovimiento = "TRASPASO"},
                 .TipoProceso = New TipoProceso With {.IdTipoProceso = "PT"}, .Producto = New Producto With {.Codigo = "P1"}, .Cantidad = 12.5,
                 .Almacen = New Almacen With {.IdAlmacen = "ORIGEN"}, .Almacen1 = New Almacen With {.IdAlmacen = "DESTINO"}}))
        Using db As New AlraTecEntities()
            Dim m = db.MovimientoAlmacen.Single()
            Assert.Equal(("ORIGEN", "ORIGEN"), (m.IdAlmacenOrigen, m.Almacen.IdAlmacen))
            Assert.Equal(("DESTINO", "DESTINO"), (m.IdAlmacenDestino, m.Almacen1.IdAlmacen))
            Assert.Equal(12.5, m.Cantidad)
            ' Each lookup's collection holds exactly this movement, as the same tracked instance.
            Assert.Same(m, m.TipoMovimiento.MovimientoAlmacen.Single())
            Assert.Same(m, m.TipoProceso.MovimientoAlmacen.Single())
            Assert.Same(m, m.Producto.MovimientoAlmacen.Single())
            ' FechaEdicion, never set, stays Nothing.
            Assert.Null(m.FechaEdicion)
        End Using
    End Sub

    <Fact>
    Public Sub SapPostingAndAuditLog()
        Save(Sub(db)
                 Dim log As New LogSAP With {.BusinessObject = "StockTransfer", .DocNum = "2002"}
                 ' P1 sets Quantity 0 and P2 sets SerialNumberQuantity 3, each leaving the other
                 ' unset, so zero and Nothing can be told apart.
                 log.LogSAPItem.Add(New LogSAPItem With {.ItemCode = "P1", .Quantity = 0})
                 log.LogSAPItem.Add(New LogSAPItem With {.ItemCode = "P2", .SerialNumberQuantity = 3})
                 db.LogSAP.Add(log)
                 db.Log.Add(New Log With {.Detalle = "Alta", .IP = "equipo-1"})
             End Sub)
        Using db As New AlraTecEntities()
            Dim items = db.LogSAP.Single().LogSAPItem.OrderBy(Function(i) i.ItemCode).ToList()
            ' Sorted by ItemCode, index 0 is P1 with Quantity 0 and SerialNumberQuantity Nothing,
            ' and index 1 is P2 the other way round.
            Assert.Equal(New Integer?() {0, Nothing}, items.Select(Function(i) i.Quantity))
            Assert.Equal(New Integer?() {Nothing, 3}, items.Select(Function(i) i.SerialNumberQuantity))
            Assert.Equal("2002", items(1).LogSAP.DocNum)
            ' Log.Fecha was never set and reads back as Nothing.
            Assert.Equal({"Alta", "equipo-1", Nothing}, {db.Log.Single().Detalle, db.Log.Single().IP, db.Log.Single().Fecha})
        End Using
    End Sub

    <Fact>
    Public Sub CatalogsAndSettings()
        Save(Sub(db)
                 Dim mexico As New Pais With {.IdPais = "MX"}
                 Dim jalisco As New Estado With {.Nombre = "Jalisco"}
                 jalisco.Municipio.Add(New Municipio With {.Nombre = "Zapopan", .IdRegion = 3})
                 jalisco.Municipio.Add(New Municipio With {.Nombre = "Tonala"})
                 mexico.Estado.Add(jalisco)
                 ' Colima has no municipalities, so the country holds two states and Jalisco two
                 ' municipalities.
                 mexico.Estado.Add(New Estado With {.Nombre = "Colima"})
                 db.Pais.Add(mexico)
                 db.Dispositivo.Add(New Dispositivo With {.NumeroDispositivo = 4, .UUID = "ab-12"})
                 db.Version.Add(New Version With {.Id = "APP", .Version1 = "2.1"})
                 ' Configuracion and Concesion go in with nothing set, and the counts of 1 show
                 ' that such rows still save.
                 db.Configuracion.Add(New Configuracion())
                 db.Concesion.Add(New Concesion())
             End Sub)
        Using db As New AlraTecEntities()
            Dim jalisco = db.Pais.Single().Estado.Single(Function(e) e.Nombre = "Jalisco")
            Assert.Equal(2, jalisco.Pais.Estado.Count)
            ' Sorted by name, Tonala comes before Zapopan, so its unset IdRegion gives Nothing and
            ' Zapopan's gives 3.
            Assert.Equal({Nothing, 3}, jalisco.Municipio.OrderBy(Function(m) m.Nombre).Select(Function(m) m.IdRegion))
            Assert.All(jalisco.Municipio, Sub(m) Assert.Same(jalisco, m.Estado))
            ' Find works by primary key, so the Version row is looked up by its Id of APP.
            Assert.Equal((4, "ab-12", "2.1"), (db.Dispositivo.Single().NumeroDispositivo, db.Dispositivo.Single().UUID, db.Version.Find("APP").Version1))
            Assert.Equal((1, 1), (db.Configuracion.Count(), db.Concesion.Count()))
        End Using
    End Sub

    <Fact>
    Public Sub ProductionPlanning()
        ' This test saves directly rather than through Save, which is tied to AlraTecEntities.
        Using db As New AlraTecProduccionEntities()
            ' The first plan sets inventory amounts, one of them a zero shortage, plus an edit
            ' stamp; the second sets only TandaCompleta, so its unset numbers and date read back
            ' as Nothing.
            db.PlanProduccion.Add(New PlanProduccion With {.Fecha = New Date(2026, 12, 15), .DiasInventario = 2, .CantidadFaltanteInventario = 0, .CantidadSobranteInventario = 40, .FechaEdicion = New Date(2026, 12, 15, 9, 0, 0), .UsuarioEdicion = "ana"})
            db.PlanProduccion.Add(New PlanProduccion With {.Fecha = New Date(2026, 12, 16), .TandaCompleta = True})
            ' BLANCO sets Rebanadas 20, Quequitos 0 and Cortar True, while BOLILLO sets nothing,
            ' so its counts read back as Nothing and Cortar as False.
            db.ProductoPan.Add(New ProductoPan With {.CodigoProductoPan = "BLANCO", .Rebanadas = 20, .Quequitos = 0, .Cortar = True})
            db.ProductoPan.Add(New ProductoPan With {.CodigoProductoPan = "BOLILLO"})
            db.SaveChanges()
        End Using
        Using db As New AlraTecProduccionEntities()
            ' Sorted by Fecha, index 0 is the earlier plan, the one carrying the inventory
            ' figures.
            Dim planes = db.PlanProduccion.OrderBy(Function(p) p.Fecha).ToList()
            ' TandaCompleta was never set on the first plan and reads back False.
            Assert.Equal({0, 40, "ana", False}, {planes(0).CantidadFaltanteInventario, planes(0).CantidadSobranteInventario, planes(0).UsuarioEdicion, planes(0).TandaCompleta})
            Assert.Equal(New Date(2026, 12, 15, 9, 0, 0), planes(0).FechaEdicion.Value)
            Assert.Equal((Nothing, Nothing, Nothing, True), (planes(1).CantidadFaltanteInventario, planes(1).CantidadSobranteInventario, planes(1).FechaEdicion, planes(1).TandaCompleta))
            Dim panes = db.ProductoPan.OrderBy(Function(p) p.CodigoProductoPan).ToList()
            Assert.Equal((20, 0, True), (panes(0).Rebanadas.Value, panes(0).Quequitos.Value, panes(0).Cortar))
            Assert.Equal((Nothing, Nothing, False), (panes(1).Rebanadas, panes(1).Quequitos, panes(1).Cortar))
        End Using
    End Sub

End Class
