' Job 5 and the model's rules, on a database instance of their own so that the sample the
' form tests read stays as shipped.
<Collection("Northwind")>
Public Class ModelTests
    ''' <summary>
    ''' The configured connection string is reused with its InstanceId switched to ModelTests, so
    ''' these writes go to a separate instance. If the string lacks "InstanceId=Northwind", Replace
    ''' changes nothing.
    ''' </summary>
    Private Shared ReadOnly Connection As String = Configuration.ConfigurationManager.ConnectionStrings("NorthwindEntities").ConnectionString.Replace("InstanceId=Northwind", "InstanceId=ModelTests")

    ''' <summary>
    ''' The shared constructor runs once, before the class is first used, and creates the database
    ''' only where it is missing.
    ''' </summary>
    Shared Sub New()
        Using db As New NorthwindEntities(Connection)
            If Not db.DatabaseExists() Then db.CreateDatabase()
        End Using
    End Sub

    <Fact>
    Public Sub CallerAddsAnOrderAProductAndALineAndReadsThemBack()
        Using db As New NorthwindEntities(Connection)
            db.AddToOrders(Order.CreateOrder(11000))
            db.AddToProducts(Product.CreateProduct(100, "Chang", False))
            ' The line refers to the new order and product only by the keys 11000 and 100. A
            ' single SaveChanges writes all three.
            db.AddToOrder_Details(Order_Detail.CreateOrder_Detail(11000, 100, 19D, 3S, 0.1F))
            db.SaveChanges()
        End Using
        ' A fresh context has nothing tracked, so the reads below come from the store and not from
        ' the objects added above.
        Using db As New NorthwindEntities(Connection)
            Dim order = db.Orders.First(Function(o) o.OrderID = 11000)
            order.Order_Details.Load()
            Dim line = order.Order_Details.Single()
            ' The line's product stays Nothing until ProductsReference.Load runs, so related rows
            ' are not fetched on access.
            Assert.Null(line.Products)
            line.ProductsReference.Load()
            Assert.Equal("Chang", line.Products.ProductName)
            ' Assert.Same checks object identity. The context links both ends of each relation, so
            ' loading the product also puts this line in its Order_Details.
            Assert.Same(order, line.Orders)
            Assert.Same(line, line.Products.Order_Details.Single())
        End Using
    End Sub

    ' A write read back through the same mapping is symmetric, so the columns are checked
    ' against rows that came in another way: the sample's CSV files, one row of each table.
    <Fact>
    Public Sub EachStoreColumnReachesThePropertyOfItsName()
        ' AssertSameScalars compares every scalar property, so any scalar left unset here must
        ' also hold its default in the stored row.
        Dim order As New Order With {.OrderID = 10250, .CustomerID = "HANAR", .EmployeeID = 4,
            .OrderDate = #7/8/1996#, .RequiredDate = #8/5/1996#, .ShippedDate = #7/12/1996#, .ShipVia = 2,
            .Freight = 65.83D, .ShipName = "Hanari Carnes", .ShipAddress = "Rua do Paço, 67",
            .ShipCity = "Rio de Janeiro", .ShipRegion = "RJ", .ShipPostalCode = "05454-876", .ShipCountry = "Brazil"}
        Dim product As New Product With {.ProductID = 41, .ProductName = "Jack's New England Clam Chowder", .SupplierID = 19,
            .CategoryID = 8, .QuantityPerUnit = "12 - 12 oz cans", .UnitPrice = 9.65D, .UnitsInStock = 85,
            .UnitsOnOrder = 0, .ReorderLevel = 10, .Discontinued = False}
        Dim line = Order_Detail.CreateOrder_Detail(10250, 51, 42.4D, 35S, 0.15F)
        Using db As New NorthwindEntities(Connection)
            AssertSameScalars(order, db.Orders.First(Function(o) o.OrderID = 10250))
            AssertSameScalars(product, db.Products.First(Function(p) p.ProductID = 41))
            AssertSameScalars(line, db.Order_Details.First(Function(d) d.OrderID = 10250 AndAlso d.ProductID = 51))
        End Using
    End Sub

    Private Shared Sub AssertSameScalars(Of T)(ByVal expected As T, ByVal read As T)
        ' Only properties marked EdmScalarPropertyAttribute are compared, which leaves out
        ' navigation properties and reference properties such as ProductsReference.
        For Each p In GetType(T).GetProperties().Where(Function(x) x.IsDefined(GetType(EdmScalarPropertyAttribute), False))
            Assert.Equal(p.GetValue(expected), p.GetValue(read))
        Next
    End Sub

    <Fact>
    Public Sub RequiredProductNameRefusesNothingAndKeepsTheOldName()
        Using db As New NorthwindEntities(Connection)
            Dim chai = db.Products.First(Function(p) p.ProductID = 1)
            ' The setter throws before storing the value, as the next two assertions confirm: the
            ' name is still Chai and the entity is not marked modified.
            Assert.Throws(Of Data.ConstraintException)(Sub() chai.ProductName = Nothing)
            Assert.Equal("Chai", chai.ProductName)
            Assert.Equal(Data.Entity.EntityState.Unchanged, chai.EntityState)
        End Using
    End Sub
End Class
