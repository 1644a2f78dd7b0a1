' Maps one Order row of the NorthwindModel entity model onto an Entity Framework EntityObject, so
' an object context can track, serialize and relate it. Each scalar property keeps its value in a
' private backing field, and every write passes through the same five steps: a partial Changing
' hook, ReportPropertyChanging, a SetValidValue check, ReportPropertyChanged and a partial Changed
' hook. Order_Details has no field of its own. It reaches Order_Detail entities through the
' relationship manager under FK_Order_Details_Orders, so the context owns that link. CreateOrder
' builds an instance with only its key set.
Imports System.Data.Entity.Core.Objects
Imports System.Data.Entity.Core.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<Serializable(),  _
 DataContract(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Order")>  _
Partial Public Class Order
	Inherits EntityObject
	
	#Region "Factory Method"
	
	'''<summary>
	''' Create a new Order object.
	'''</summary>
	'''<param name="orderID">Initial value of the OrderID property.</param>
	Public Shared Function CreateOrder(orderID As Integer) As Order
		' The new entity belongs to no context, and every property other than OrderID keeps its
		' default, so the nullable columns start as Nothing.
		Dim newOrder As New Order
		' Assigned through the property rather than the field, so the same hooks and change
		' notifications run as for any later write.
		newOrder.OrderID = orderID
		Return newOrder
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
			' The partial hook runs first and sees the incoming value while _OrderID still holds
			' the old one; when no body is supplied, the call does nothing.
			Me.OnOrderIDChanging(value)
			' Called before the field changes so the change tracker can capture the original
			' value; because OrderID is the entity key, Entity Framework can refuse the write here
			' for an entity the context already tracks, leaving the field untouched.
			Me.ReportPropertyChanging("OrderID")
			' For a non-nullable Integer, SetValidValue returns the value unchanged; it keeps
			' every property on one write path.
			Me._OrderID = StructuralObject.SetValidValue(value)
			' Runs only after the assignment, marking the property modified and raising
			' PropertyChanged; the string must match the property name exactly or the tracker
			' cannot find the member.
			Me.ReportPropertyChanged("OrderID")
			' The Changed hook runs last, when the getter already returns the new value.
			Me.OnOrderIDChanged
		End Set
	End Property
	''' <summary>
	''' Backing field for the entity key; it stays 0 until CreateOrder, a setter or a materialized
	''' row assigns it.
	''' </summary>
	Private _OrderID As Integer
	Partial Private Sub OnOrderIDChanging(value As Integer)
	End Sub
	Partial Private Sub OnOrderIDChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for CustomerID in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property CustomerID() As String
		Get
			Return Me._CustomerID
		End Get
		Set
			Me.OnCustomerIDChanging(value)
			Me.ReportPropertyChanging("CustomerID")
			' The True argument marks the column nullable, so Nothing is stored as is; with False,
			' SetValidValue throws a ConstraintException on Nothing, as ProductName does in
			' Product.
			Me._CustomerID = StructuralObject.SetValidValue(value,true)
			Me.ReportPropertyChanged("CustomerID")
			Me.OnCustomerIDChanged
		End Set
	End Property
	Private _CustomerID As String
	Partial Private Sub OnCustomerIDChanging(value As String)
	End Sub
	Partial Private Sub OnCustomerIDChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for EmployeeID in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property EmployeeID() As Nullable(Of Integer)
		Get
			Return Me._EmployeeID
		End Get
		Set
			Me.OnEmployeeIDChanging(value)
			Me.ReportPropertyChanging("EmployeeID")
			' Nullable(Of Integer) lets an order carry no EmployeeID; Nothing passes through
			' SetValidValue unchanged.
			Me._EmployeeID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("EmployeeID")
			Me.OnEmployeeIDChanged
		End Set
	End Property
	Private _EmployeeID As Nullable(Of Integer)
	Partial Private Sub OnEmployeeIDChanging(value As Nullable(Of Integer))
	End Sub
	Partial Private Sub OnEmployeeIDChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for OrderDate in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property OrderDate() As Nullable(Of Date)
		Get
			Return Me._OrderDate
		End Get
		Set
			Me.OnOrderDateChanging(value)
			Me.ReportPropertyChanging("OrderDate")
			Me._OrderDate = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("OrderDate")
			Me.OnOrderDateChanged
		End Set
	End Property
	Private _OrderDate As Nullable(Of Date)
	Partial Private Sub OnOrderDateChanging(value As Nullable(Of Date))
	End Sub
	Partial Private Sub OnOrderDateChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for RequiredDate in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property RequiredDate() As Nullable(Of Date)
		Get
			Return Me._RequiredDate
		End Get
		Set
			Me.OnRequiredDateChanging(value)
			Me.ReportPropertyChanging("RequiredDate")
			Me._RequiredDate = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("RequiredDate")
			Me.OnRequiredDateChanged
		End Set
	End Property
	Private _RequiredDate As Nullable(Of Date)
	Partial Private Sub OnRequiredDateChanging(value As Nullable(Of Date))
	End Sub
	Partial Private Sub OnRequiredDateChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for ShippedDate in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property ShippedDate() As Nullable(Of Date)
		Get
			Return Me._ShippedDate
		End Get
		Set
			Me.OnShippedDateChanging(value)
			Me.ReportPropertyChanging("ShippedDate")
			Me._ShippedDate = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("ShippedDate")
			Me.OnShippedDateChanged
		End Set
	End Property
	Private _ShippedDate As Nullable(Of Date)
	Partial Private Sub OnShippedDateChanging(value As Nullable(Of Date))
	End Sub
	Partial Private Sub OnShippedDateChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for ShipVia in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property ShipVia() As Nullable(Of Integer)
		Get
			Return Me._ShipVia
		End Get
		Set
			Me.OnShipViaChanging(value)
			Me.ReportPropertyChanging("ShipVia")
			Me._ShipVia = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("ShipVia")
			Me.OnShipViaChanged
		End Set
	End Property
	Private _ShipVia As Nullable(Of Integer)
	Partial Private Sub OnShipViaChanging(value As Nullable(Of Integer))
	End Sub
	Partial Private Sub OnShipViaChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for Freight in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property Freight() As Nullable(Of Decimal)
		Get
			Return Me._Freight
		End Get
		Set
			Me.OnFreightChanging(value)
			Me.ReportPropertyChanging("Freight")
			Me._Freight = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("Freight")
			Me.OnFreightChanged
		End Set
	End Property
	Private _Freight As Nullable(Of Decimal)
	Partial Private Sub OnFreightChanging(value As Nullable(Of Decimal))
	End Sub
	Partial Private Sub OnFreightChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for ShipName in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property ShipName() As String
		Get
			Return Me._ShipName
		End Get
		Set
			Me.OnShipNameChanging(value)
			Me.ReportPropertyChanging("ShipName")
			Me._ShipName = StructuralObject.SetValidValue(value,true)
			Me.ReportPropertyChanged("ShipName")
			Me.OnShipNameChanged
		End Set
	End Property
	Private _ShipName As String
	Partial Private Sub OnShipNameChanging(value As String)
	End Sub
	Partial Private Sub OnShipNameChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for ShipAddress in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property ShipAddress() As String
		Get
			Return Me._ShipAddress
		End Get
		Set
			Me.OnShipAddressChanging(value)
			Me.ReportPropertyChanging("ShipAddress")
			Me._ShipAddress = StructuralObject.SetValidValue(value,true)
			Me.ReportPropertyChanged("ShipAddress")
			Me.OnShipAddressChanged
		End Set
	End Property
	Private _ShipAddress As String
	Partial Private Sub OnShipAddressChanging(value As String)
	End Sub
	Partial Private Sub OnShipAddressChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for ShipCity in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property ShipCity() As String
		Get
			Return Me._ShipCity
		End Get
		Set
			Me.OnShipCityChanging(value)
			Me.ReportPropertyChanging("ShipCity")
			Me._ShipCity = StructuralObject.SetValidValue(value,true)
			Me.ReportPropertyChanged("ShipCity")
			Me.OnShipCityChanged
		End Set
	End Property
	Private _ShipCity As String
	Partial Private Sub OnShipCityChanging(value As String)
	End Sub
	Partial Private Sub OnShipCityChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for ShipRegion in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property ShipRegion() As String
		Get
			Return Me._ShipRegion
		End Get
		Set
			Me.OnShipRegionChanging(value)
			Me.ReportPropertyChanging("ShipRegion")
			Me._ShipRegion = StructuralObject.SetValidValue(value,true)
			Me.ReportPropertyChanged("ShipRegion")
			Me.OnShipRegionChanged
		End Set
	End Property
	Private _ShipRegion As String
	Partial Private Sub OnShipRegionChanging(value As String)
	End Sub
	Partial Private Sub OnShipRegionChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for ShipPostalCode in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property ShipPostalCode() As String
		Get
			Return Me._ShipPostalCode
		End Get
		Set
			Me.OnShipPostalCodeChanging(value)
			Me.ReportPropertyChanging("ShipPostalCode")
			Me._ShipPostalCode = StructuralObject.SetValidValue(value,true)
			Me.ReportPropertyChanged("ShipPostalCode")
			Me.OnShipPostalCodeChanged
		End Set
	End Property
	Private _ShipPostalCode As String
	Partial Private Sub OnShipPostalCodeChanging(value As String)
	End Sub
	Partial Private Sub OnShipPostalCodeChanged()
	End Sub
	
	'''<summary>
	''' There are no comments for ShipCountry in the schema.
	'''</summary>
	<EdmScalarPropertyAttribute(),  _
	 DataMemberAttribute()>  _
	Public Property ShipCountry() As String
		Get
			Return Me._ShipCountry
		End Get
		Set
			Me.OnShipCountryChanging(value)
			Me.ReportPropertyChanging("ShipCountry")
			Me._ShipCountry = StructuralObject.SetValidValue(value,true)
			Me.ReportPropertyChanged("ShipCountry")
			Me.OnShipCountryChanged
		End Set
	End Property
	Private _ShipCountry As String
	Partial Private Sub OnShipCountryChanging(value As String)
	End Sub
	Partial Private Sub OnShipCountryChanged()
	End Sub
	
	#End Region
	
	#Region "Navigation Properties"
	
	'''<summary>
	''' There are no comments for Order_Details in the schema.
	'''</summary>
	<XmlIgnoreAttribute(),  _
	 SoapIgnoreAttribute(),  _
	 DataMemberAttribute(),  _
	 EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Order_Details_Orders", "Order_Details")>  _
	Public Property Order_Details() As EntityCollection(Of Order_Detail)
		Get
			' GetRelatedCollection returns the collection the relationship manager holds for this
			' end of FK_Order_Details_Orders, creating an empty one on first access, so repeated
			' reads give the same instance; the relationship and role names must match the
			' EdmRelationshipNavigationPropertyAttribute above.
			Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order_Detail)("NorthwindModel.FK_Order_Details_Orders", "Order_Details")
		End Get
		Set
			' A Nothing value is ignored, so assigning Nothing never clears or detaches the
			' existing collection.
			If (value IsNot Nothing) Then
				' Hands a prebuilt collection, such as one rebuilt by DataContract
				' deserialization, to the relationship manager. DataMember includes the property
				' in that output, while XmlIgnore and SoapIgnore keep it out of XML and SOAP.
				' IsReference on the class lets an Order and its details point back at each other
				' without looping.
				CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order_Detail)("NorthwindModel.FK_Order_Details_Orders", "Order_Details", value)
			End If
		End Set
	End Property
	
	#End Region
	
End Class
