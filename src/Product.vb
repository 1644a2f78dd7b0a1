' Maps one Product row of the NorthwindModel entity model onto an Entity Framework EntityObject,
' and gives every property the same write path as Order: a partial Changing hook,
' ReportPropertyChanging, SetValidValue, ReportPropertyChanged and then a partial Changed hook.
' ProductName is the only string column declared non-nullable, so its write rejects Nothing, while
' QuantityPerUnit and the Nullable columns accept it. Order_Details links to Order_Detail entities
' through the relationship manager under FK_Order_Details_Products, which is a different
' relationship from the one Order uses. CreateProduct fills exactly the three properties the
' schema marks non-nullable.
Imports System.Data.Entity.Core.Objects
Imports System.Data.Entity.Core.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<Serializable(),  _
 DataContractAttribute(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Product")>  _
Partial Public Class Product
	Inherits EntityObject
	
	#Region "Factory Method"
	
	'''<summary>
	''' Create a new Product object.
	'''</summary>
	'''<param name="productID">Initial value of the ProductID property.</param>
	'''<param name="productName">Initial value of the ProductName property.</param>
	'''<param name="discontinued">Initial value of the Discontinued property.</param>
	Public Shared Function CreateProduct(productID As Integer, productName As String, discontinued As Boolean) As Product
		' The new entity belongs to no context; SupplierID, CategoryID and the other nullable
		' columns stay Nothing.
		Dim newProduct As New Product
		newProduct.ProductID = productID
		' Goes through the ProductName setter, so a Nothing productName throws here and
		' CreateProduct returns no object.
		newProduct.ProductName = productName
		newProduct.Discontinued = discontinued
		Return newProduct
	End Function
	
	#End Region
	
	#Region "Primitive Properties"
	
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
			' Partial hook; it sees the new key while _ProductID still holds the old one, and does
			' nothing unless a body is supplied.
			Me.OnProductIDChanging(value)
			' ProductID is the entity key, as OrderID is on Order, so Entity Framework can refuse
			' the change here for an entity the context already tracks.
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
	''' There are no comments for ProductName in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(IsNullable:=false),  _
	 DataMemberAttribute()>  _
	Public Property ProductName() As String
		Get
			Return Me._ProductName
		End Get
		Set
			Me.OnProductNameChanging(value)
			Me.ReportPropertyChanging("ProductName")
			' False marks the column non-nullable, so SetValidValue throws a ConstraintException
			' for Nothing. The exception leaves the setter before the assignment,
			' ReportPropertyChanged and OnProductNameChanged, so _ProductName keeps its old value.
			Me._ProductName = StructuralObject.SetValidValue(value,false)
			Me.ReportPropertyChanged("ProductName")
			Me.OnProductNameChanged
		End Set
	End Property
	Private _ProductName As String
	Partial Private Sub OnProductNameChanging(value As String)
	End Sub
	Partial Private Sub OnProductNameChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for SupplierID in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property SupplierID() As Nullable(Of Integer)
		Get
			Return Me._SupplierID
		End Get
		Set
			Me.OnSupplierIDChanging(value)
			Me.ReportPropertyChanging("SupplierID")
			' Nothing passes through unchanged, so a product can carry no SupplierID.
			Me._SupplierID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("SupplierID")
			Me.OnSupplierIDChanged
		End Set
	End Property
	Private _SupplierID As Nullable(Of Integer)
	Partial Private Sub OnSupplierIDChanging(value As Nullable(Of Integer))
	End Sub
	Partial Private Sub OnSupplierIDChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for CategoryID in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property CategoryID() As Nullable(Of Integer)
		Get
			Return Me._CategoryID
		End Get
		Set
			Me.OnCategoryIDChanging(value)
			Me.ReportPropertyChanging("CategoryID")
			Me._CategoryID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("CategoryID")
			Me.OnCategoryIDChanged
		End Set
	End Property
	Private _CategoryID As Nullable(Of Integer)
	Partial Private Sub OnCategoryIDChanging(value As Nullable(Of Integer))
	End Sub
	Partial Private Sub OnCategoryIDChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for QuantityPerUnit in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property QuantityPerUnit() As String
		Get
			Return Me._QuantityPerUnit
		End Get
		Set
			Me.OnQuantityPerUnitChanging(value)
			Me.ReportPropertyChanging("QuantityPerUnit")
			' True allows Nothing here, unlike ProductName.
			Me._QuantityPerUnit = StructuralObject.SetValidValue(value,true)
			Me.ReportPropertyChanged("QuantityPerUnit")
			Me.OnQuantityPerUnitChanged
		End Set
	End Property
	Private _QuantityPerUnit As String
	Partial Private Sub OnQuantityPerUnitChanging(value As String)
	End Sub
	Partial Private Sub OnQuantityPerUnitChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for UnitPrice in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property UnitPrice() As Nullable(Of Decimal)
		Get
			Return Me._UnitPrice
		End Get
		Set
			Me.OnUnitPriceChanging(value)
			Me.ReportPropertyChanging("UnitPrice")
			' This is Nullable(Of Decimal), unlike Order_Detail.UnitPrice, which is a non-nullable
			' Decimal, so a product without a price stores Nothing.
			Me._UnitPrice = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("UnitPrice")
			Me.OnUnitPriceChanged
		End Set
	End Property
	Private _UnitPrice As Nullable(Of Decimal)
	Partial Private Sub OnUnitPriceChanging(value As Nullable(Of Decimal))
	End Sub
	Partial Private Sub OnUnitPriceChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for UnitsInStock in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property UnitsInStock() As Nullable(Of Short)
		Get
			Return Me._UnitsInStock
		End Get
		Set
			Me.OnUnitsInStockChanging(value)
			Me.ReportPropertyChanging("UnitsInStock")
			Me._UnitsInStock = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("UnitsInStock")
			Me.OnUnitsInStockChanged
		End Set
	End Property
	Private _UnitsInStock As Nullable(Of Short)
	Partial Private Sub OnUnitsInStockChanging(value As Nullable(Of Short))
	End Sub
	Partial Private Sub OnUnitsInStockChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for UnitsOnOrder in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property UnitsOnOrder() As Nullable(Of Short)
		Get
			Return Me._UnitsOnOrder
		End Get
		Set
			Me.OnUnitsOnOrderChanging(value)
			Me.ReportPropertyChanging("UnitsOnOrder")
			Me._UnitsOnOrder = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("UnitsOnOrder")
			Me.OnUnitsOnOrderChanged
		End Set
	End Property
	Private _UnitsOnOrder As Nullable(Of Short)
	Partial Private Sub OnUnitsOnOrderChanging(value As Nullable(Of Short))
	End Sub
	Partial Private Sub OnUnitsOnOrderChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for ReorderLevel in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property ReorderLevel() As Nullable(Of Short)
		Get
			Return Me._ReorderLevel
		End Get
		Set
			Me.OnReorderLevelChanging(value)
			Me.ReportPropertyChanging("ReorderLevel")
			Me._ReorderLevel = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("ReorderLevel")
			Me.OnReorderLevelChanged
		End Set
	End Property
	Private _ReorderLevel As Nullable(Of Short)
	Partial Private Sub OnReorderLevelChanging(value As Nullable(Of Short))
	End Sub
	Partial Private Sub OnReorderLevelChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for Discontinued in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(IsNullable:=false),  _
	 DataMemberAttribute()>  _
	Public Property Discontinued() As Boolean
		Get
			Return Me._Discontinued
		End Get
		Set
			Me.OnDiscontinuedChanging(value)
			Me.ReportPropertyChanging("Discontinued")
			' A Boolean passes through SetValidValue unchanged; IsNullable:=false on the property
			' matches its non-Nullable type.
			Me._Discontinued = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("Discontinued")
			Me.OnDiscontinuedChanged
		End Set
	End Property
	Private _Discontinued As Boolean
	Partial Private Sub OnDiscontinuedChanging(value As Boolean)
	End Sub
	Partial Private Sub OnDiscontinuedChanged()
	End Sub
	
	#End Region
	
	#Region "Navigation Properties"
	
	'''<summary>
	''' There are no comments for Order_Details in the schema.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Order_Details_Products", "Order_Details")>  _
	Public Property Order_Details() As EntityCollection(Of Order_Detail)
		Get
			' Returns the collection for the Order_Details end of FK_Order_Details_Products,
			' created empty on first access. An Order_Detail also sits under an Order through
			' FK_Order_Details_Orders, because it holds one reference for each relationship.
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order_Detail)("NorthwindModel.FK_Order_Details_Products", "Order_Details")
		End Get
		Set
			' Nothing is ignored, leaving the current collection in place.
			If (value IsNot Nothing) Then
				' Hands a prebuilt collection, for instance one rebuilt by DataContract
				' deserialization, to the relationship manager. XmlIgnore and SoapIgnore keep the
				' property out of XML and SOAP serialization, while DataMember keeps it in
				' DataContract output.
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order_Detail)("NorthwindModel.FK_Order_Details_Products", "Order_Details", value)
			End If
		End Set
	End Property
	
	#End Region
	
End Class
