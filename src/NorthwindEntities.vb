' Wraps an Entity Framework ObjectContext for the "NorthwindEntities" container. The assembly
' attributes declare two one-to-many links, each tying many Order_Detail rows to one Order and to
' one Product. The three read-only properties give lazily built queries over the Orders,
' Order_Details and Products sets, and the AddTo methods register new entities by set name.
Option Strict On
Option Explicit On

<Assembly: Global.System.Data.Entity.Core.Objects.DataClasses.EdmSchemaAttribute()>
<Assembly: Global.System.Data.Entity.Core.Objects.DataClasses.EdmRelationshipAttribute("NorthwindModel", "FK_Order_Details_Orders", "Orders", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.One, GetType(Order), "Order_Details", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Order_Detail), True)>
<Assembly: Global.System.Data.Entity.Core.Objects.DataClasses.EdmRelationshipAttribute("NorthwindModel", "FK_Order_Details_Products", "Products", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.One, GetType(Product), "Order_Details", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Order_Detail), True)>

Public Class NorthwindEntities
    Inherits Global.System.Data.Entity.Core.Objects.ObjectContext
    
    Private _Order_Details As Global.System.Data.Entity.Core.Objects.ObjectQuery(Of Order_Detail)
    
    Private _Orders As Global.System.Data.Entity.Core.Objects.ObjectQuery(Of Order)
    
    Private _Products As Global.System.Data.Entity.Core.Objects.ObjectQuery(Of Product)
    
    Public Sub New()
        ' "name=" tells the base class to look up a connection string with that name in the
        ' application config; the second argument is the default container used to resolve set
        ' names.
        MyBase.New("name=NorthwindEntities", "NorthwindEntities")
    End Sub
    
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "NorthwindEntities")
    End Sub
    
    Public Sub New(ByVal connection As Global.System.Data.Entity.Core.EntityClient.EntityConnection)
        MyBase.New(connection, "NorthwindEntities")
    End Sub
    
    Public ReadOnly Property Order_Details() As Global.System.Data.Entity.Core.Objects.ObjectQuery(Of Order_Detail)
        Get
            ' The query is created on first read and cached in the field, so later reads on the
            ' same context return that same ObjectQuery instance.
            If (Me._Order_Details Is Nothing) Then
                Me._Order_Details = Me.CreateQuery(Of Order_Detail)("[Order_Details]")
            End If
            Return Me._Order_Details
        End Get
    End Property
    
    Public ReadOnly Property Orders() As Global.System.Data.Entity.Core.Objects.ObjectQuery(Of Order)
        Get
            If (Me._Orders Is Nothing) Then
                Me._Orders = Me.CreateQuery(Of Order)("[Orders]")
            End If
            Return Me._Orders
        End Get
    End Property
    
    Public ReadOnly Property Products() As Global.System.Data.Entity.Core.Objects.ObjectQuery(Of Product)
        Get
            If (Me._Products Is Nothing) Then
                Me._Products = Me.CreateQuery(Of Product)("[Products]")
            End If
            Return Me._Products
        End Get
    End Property
    
    Public Sub AddToOrder_Details(ByVal order_Detail As Order_Detail)
        ' AddObject only marks the entity as Added in this context; no row is inserted until
        ' SaveChanges is called.
        MyBase.AddObject("Order_Details", order_Detail)
    End Sub
    
    Public Sub AddToOrders(ByVal order As Order)
        MyBase.AddObject("Orders", order)
    End Sub
    
    Public Sub AddToProducts(ByVal product As Product)
        MyBase.AddObject("Products", product)
    End Sub
End Class
