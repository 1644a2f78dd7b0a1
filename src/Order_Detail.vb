Imports System.ComponentModel
Imports System.Data.Entity.Core.Objects
Imports System.Data.Entity.Core.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<Serializable(),  _
 DataContractAttribute(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Order_Detail")>  _
Partial Public Class Order_Detail
	Inherits EntityObject
	
	#Region "Factory Method"
	
	'''<summary>
	''' Create a new Order_Detail object.
	'''</summary>
	'''<param name="orderID">Initial value of the OrderID property.</param>
	'''<param name="productID">Initial value of the ProductID property.</param>
	'''<param name="unitPrice">Initial value of the UnitPrice property.</param>
	'''<param name="quantity">Initial value of the Quantity property.</param>
	'''<param name="discount">Initial value of the Discount property.</param>
	Public Shared Function CreateOrder_Detail(orderID As Integer, productID As Integer, unitPrice As Decimal, quantity As Short, discount As Single) As Order_Detail
		' Every argument is a non-nullable column, so the factory takes all five. OrderID and
		' ProductID together form the key, so there is one line per order and product, and two
		' lines with the same pair conflict.
		Dim newOrderDetail As New Order_Detail
		newOrderDetail.OrderID = orderID
		newOrderDetail.ProductID = productID
		newOrderDetail.UnitPrice = unitPrice
		' Quantity is a Short, holding at most 32767. A larger count converted to Short by the
		' caller throws OverflowException before this runs.
		newOrderDetail.Quantity = quantity
		newOrderDetail.Discount = discount
		Return newOrderDetail
	End Function
	
	#End Region
	
	#Region "Primitive Properties"
	
	'''<summary>
	''' There are no comments for OrderID in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
	 DataMemberAttribute()>  _
	Public Property OrderID() As Integer
		Get
			Return Me._OrderID
		End Get
		Set
			Me.OnOrderIDChanging(value)
			Me.ReportPropertyChanging("OrderID")
			' This is part of the composite key with ProductID. Once the line is attached and
			' not Added, the tracker rejects a change to either key part, so moving a line to
			' another order means removing it and adding a new one.
			Me._OrderID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("OrderID")
			Me.OnOrderIDChanged
		End Set
	End Property
	Private _OrderID As Integer
	Partial Private Sub OnOrderIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnOrderIDChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for ProductID in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
	 DataMemberAttribute()>  _
	Public Property ProductID() As Integer
		Get
			Return Me._ProductID
		End Get
		Set
			Me.OnProductIDChanging(value)
			Me.ReportPropertyChanging("ProductID")
			Me._ProductID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("ProductID")
			Me.OnProductIDChanged
		End Set
	End Property
	Private _ProductID As Integer
	Partial Private Sub OnProductIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnProductIDChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for UnitPrice in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(IsNullable:=false),  _
	 DataMemberAttribute()>  _
	Public Property UnitPrice() As Decimal
		Get
			Return Me._UnitPrice
		End Get
		Set
			Me.OnUnitPriceChanging(value)
			Me.ReportPropertyChanging("UnitPrice")
			Me._UnitPrice = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("UnitPrice")
			Me.OnUnitPriceChanged
		End Set
	End Property
	Private _UnitPrice As Decimal
	Partial Private Sub OnUnitPriceChanging(value As Decimal)
	End Sub
	Partial Private Sub OnUnitPriceChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for Quantity in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(IsNullable:=false),  _
	 DataMemberAttribute()>  _
	Public Property Quantity() As Short
		Get
			Return Me._Quantity
		End Get
		Set
			Me.OnQuantityChanging(value)
			Me.ReportPropertyChanging("Quantity")
			Me._Quantity = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("Quantity")
			Me.OnQuantityChanged
		End Set
	End Property
	Private _Quantity As Short
	Partial Private Sub OnQuantityChanging(value As Short)
	End Sub
	Partial Private Sub OnQuantityChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for Discount in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(IsNullable:=false),  _
	 DataMemberAttribute()>  _
	Public Property Discount() As Single
		Get
			Return Me._Discount
		End Get
		Set
			Me.OnDiscountChanging(value)
			Me.ReportPropertyChanging("Discount")
			' No range is checked here. Any Single, including a negative value, is stored
			' unless OnDiscountChanging rejects it.
			Me._Discount = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("Discount")
			Me.OnDiscountChanged
		End Set
	End Property
	Private _Discount As Single
	Partial Private Sub OnDiscountChanging(value As Single)
	End Sub
	Partial Private Sub OnDiscountChanged()
	End Sub
	
	#End Region
	
	#Region "Navigation Properties"
	
	'''<summary>
	''' There are no comments for Orders in the schema.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Order_Details_Orders", "Orders")>  _
	Public Property Orders() As Order
		Get
			' Value is Nothing when no order is related or the related order has not been
			' loaded into the context, so check it before use.
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Order)("NorthwindModel.FK_Order_Details_Orders", "Orders").Value
		End Get
		Set
			' Assigning Nothing here removes the link to the order. This differs from the
			' OrdersReference setter, which ignores Nothing.
			CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Order)("NorthwindModel.FK_Order_Details_Orders", "Orders").Value = value
		End Set
	End Property
	
	'''<summary>
	''' There are no comments for Orders in the schema.
	'''</summary>
	<BrowsableAttribute(false),  _
	 DataMemberAttribute()>  _
	Public Property OrdersReference() As EntityReference(Of Order)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Order)("NorthwindModel.FK_Order_Details_Orders", "Orders")
		End Get
		Set
			' Nothing is ignored so an existing reference is not replaced. The setter lets a
			' data contract serializer supply the reference during deserialization.
			If (value IsNot Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Order)("NorthwindModel.FK_Order_Details_Orders", "Orders", value)
			End If
		End Set
	End Property
	
	'''<summary>
	''' There are no comments for Products in the schema.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Order_Details_Products", "Products")>  _
	Public Property Products() As Product
		Get
			' Like Orders, this is Nothing when no product is related or it has not been
			' loaded. Assigning Nothing in the setter removes the link.
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Product)("NorthwindModel.FK_Order_Details_Products", "Products").Value
		End Get
		Set
			CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Product)("NorthwindModel.FK_Order_Details_Products", "Products").Value = value
		End Set
	End Property
	
	'''<summary>
	''' There are no comments for Products in the schema.
	'''</summary>
	<BrowsableAttribute(false),  _
	 DataMemberAttribute()>  _
	Public Property ProductsReference() As EntityReference(Of Product)
		Get
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Product)("NorthwindModel.FK_Order_Details_Products", "Products")
		End Get
		Set
			If (value IsNot Nothing) Then
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Product)("NorthwindModel.FK_Order_Details_Products", "Products", value)
			End If
		End Set
	End Property
	
	#End Region
	
End Class
