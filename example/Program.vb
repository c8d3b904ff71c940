''' <summary>
''' Saves an order to a branch with two lines through AlraTecEntities, then reads it back through the navigations.
''' </summary>
Module Program

    Sub Main()
        ' A new database is made from the script that the library build ships.
        If Not IO.File.Exists("almacen.db") Then
            ' The file lands in the working directory but the script is read from beside the
            ' executable; it runs as one command, and only when the file is missing.
            Using c As New SQLiteConnection("data source=almacen.db"), cmd = c.CreateCommand()
                c.Open()
                cmd.CommandText = IO.File.ReadAllText(IO.Path.Combine(AppContext.BaseDirectory, "AlraTecModel.sql"))
                cmd.ExecuteNonQuery()
            End Using
        End If

        Dim idPedido As Integer
        Using db As New AlraTecEntities()
            ' Find gives Nothing until a CENTRO branch is stored, so the first run inserts a new
            ' one with the order and later runs reuse the stored one.
            Dim pedido As New Pedido With {.Folio = "P-" & Date.Now.ToString("yyyyMMddHHmmss"), .Fecha = Date.Today, .FechaCreacion = Date.Now,
                .Sucursal = If(db.Sucursal.Find("CENTRO"), New Sucursal With {.IdSucursal = "CENTRO"})}
            pedido.PedidoProducto.Add(New PedidoProducto With {.Cantidad = 24, .Producto = New Producto With {.Codigo = "PAN-BL", .Nombre = "Pan blanco"}})
            pedido.PedidoProducto.Add(New PedidoProducto With {.Cantidad = 12, .Producto = New Producto With {.Codigo = "PAN-IN", .Nombre = "Pan integral"}})
            db.Pedido.Add(pedido)
            db.SaveChanges()
            ' SaveChanges writes the store-generated IdPedido back into the tracked object, so the
            ' key is read only afterwards.
            idPedido = pedido.IdPedido
        End Using

        Using db As New AlraTecEntities()
            Dim pedido = db.Pedido.Find(idPedido)
            Console.WriteLine($"Pedido {pedido.IdPedido} {pedido.Folio} del {pedido.Fecha:yyyy-MM-dd} para la sucursal {pedido.Sucursal.IdSucursal}")
            ' Sorted by line key, since lines read from the store come in no fixed order.
            For Each linea In pedido.PedidoProducto.OrderBy(Function(l) l.IdPedidoProducto)
                Console.WriteLine($"  {linea.Cantidad,4} x {linea.Producto.Codigo} {linea.Producto.Nombre}")
            Next
        End Using
    End Sub

End Module
