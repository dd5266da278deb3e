Option Strict Off
Option Explicit On

#Region "Contexts"

'''<summary>
''' There are no comments for AdventureWorksV3Model.AdventureWorksV3 in the schema.
'''</summary>
Public Class AdventureWorksV3
    Inherits Global.System.Data.Objects.ObjectContext

    '''<summary>
    ''' Initializes a new AdventureWorksV3Model.AdventureWorksV3 object using the connection string found in the 'AdventureWorksV3Model.AdventureWorksV3' section of the application configuration file.
    '''</summary>
    Public Sub New()
        MyBase.New("name=AdventureWorksV3Model.AdventureWorksV3", "AdventureWorksV3Model.AdventureWorksV3")
    End Sub

    '''<summary>
    ''' Initialize a new AdventureWorksV3 object.
    '''</summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "AdventureWorksV3Model.AdventureWorksV3")
    End Sub

    '''<summary>
    ''' Initialize a new AdventureWorksV3 object.
    '''</summary>
    Public Sub New(ByVal connection As Global.System.Data.Common.DbConnection, ByVal workspace As Global.System.Data.Metadata.MetadataWorkspace)
        MyBase.New(connection, workspace)
    End Sub

#Region "EntityCollections"

    '''<summary>
    ''' There are no comments for SalesOrder in the schema.
    '''</summary>
    Public ReadOnly Property SalesOrder() As Global.System.Data.Objects.Query(Of SalesOrder)
        Get
            Return MyBase.GetQuery(Of SalesOrder)("SalesOrder", New Global.System.Data.Objects.QueryParameter(-1) {})
        End Get
    End Property

    '''<summary>
    ''' There are no comments for SalesPerson in the schema.
    '''</summary>
    Public ReadOnly Property SalesPerson() As Global.System.Data.Objects.Query(Of SalesPerson)
        Get
            Return MyBase.GetQuery(Of SalesPerson)("SalesPerson", New Global.System.Data.Objects.QueryParameter(-1) {})
        End Get
    End Property

#End Region

End Class

#End Region

#Region "Entities"

'''<summary>
''' There are no comments for AdventureWorksV3Model.SalesOrder in the schema.
'''</summary>
<Global.System.Data.Objects.EntityTypeAttribute(SchemaName:="AdventureWorksV3Model", TypeName:="SalesOrder")> _
Public Class SalesOrder
    Inherits Global.System.Data.Objects.Entity

#Region "Constructors"

    '''<summary>
    ''' Create a new SalesOrder object.
    '''</summary>
    Public Sub New()
        If Me.GetType() Is GetType(SalesOrder) Then
            Me.DoFinalConstruction()
        End If
    End Sub

    '''<summary>
    ''' Create a new SalesOrder object.
    '''</summary>
    '''<param name="salesOrderID">Initial value of the SalesOrderID property.</param>
    Public Sub New(ByVal salesOrderID As Global.System.Int32)
        Me.SalesOrderID = salesOrderID
        If Me.GetType() Is GetType(SalesOrder) Then
            Me.DoFinalConstruction()
        End If
    End Sub

#End Region

#Region "Simple Properties"

    '''<summary>
    ''' There are no comments for SalesOrderID in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.NullableConstraintAttribute(False)> _
    Public Property SalesOrderID() As Global.System.Int32
        Get
            Return Me._SalesOrderID
        End Get
        Set(ByVal value As Global.System.Int32)
            Me.ReportPropertyChanging(PropertyInfoSalesOrderID, Me._SalesOrderID)
            Me._SalesOrderID = Me.SetValidValue(value)
            Me.ReportPropertyChanged(PropertyInfoSalesOrderID, Me._SalesOrderID)
        End Set
    End Property
    Private _SalesOrderID As Global.System.Int32
    Private Shared _piSalesOrderID As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoSalesOrderID As Global.System.Reflection.PropertyInfo
        Get
            If _piSalesOrderID Is Nothing Then
                _piSalesOrderID = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesOrder), "SalesOrderID")
            End If
            Return _piSalesOrderID
        End Get
    End Property

    '''<summary>
    ''' There are no comments for OrderDate in the schema.
    '''</summary>
    <Global.System.Data.Objects.DateTimeRangeConstraintAttribute("1753-01-01T00:00:00.000Z", "9999-12-31T23:59:59.997Z"), Global.System.Data.Objects.NullableConstraintAttribute(True), Global.System.Data.Objects.ScalarFieldAttribute()> _
    Public Property OrderDate() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._OrderDate
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            Me.ReportPropertyChanging(PropertyInfoOrderDate, Me._OrderDate)
            Me._OrderDate = Me.SetValidValue(value, Global.System.DateTimeKind.Unspecified, True)
            Me.ReportPropertyChanged(PropertyInfoOrderDate, Me._OrderDate)
        End Set
    End Property
    Private _OrderDate As Global.System.Nullable(Of Global.System.DateTime)
    Private Shared _piOrderDate As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoOrderDate As Global.System.Reflection.PropertyInfo
        Get
            If _piOrderDate Is Nothing Then
                _piOrderDate = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesOrder), "OrderDate")
            End If
            Return _piOrderDate
        End Get
    End Property

    '''<summary>
    ''' There are no comments for Status in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.NullableConstraintAttribute(True)> _
    Public Property Status() As Global.System.Nullable(Of Global.System.Byte)
        Get
            Return Me._Status
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Byte))
            Me.ReportPropertyChanging(PropertyInfoStatus, Me._Status)
            Me._Status = Me.SetValidValue(value)
            Me.ReportPropertyChanged(PropertyInfoStatus, Me._Status)
        End Set
    End Property
    Private _Status As Global.System.Nullable(Of Global.System.Byte)
    Private Shared _piStatus As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoStatus As Global.System.Reflection.PropertyInfo
        Get
            If _piStatus Is Nothing Then
                _piStatus = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesOrder), "Status")
            End If
            Return _piStatus
        End Get
    End Property

    '''<summary>
    ''' There are no comments for OnlineOrderFlag in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.NullableConstraintAttribute(True)> _
    Public Property OnlineOrderFlag() As Global.System.Nullable(Of Global.System.Boolean)
        Get
            Return Me._OnlineOrderFlag
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Boolean))
            Me.ReportPropertyChanging(PropertyInfoOnlineOrderFlag, Me._OnlineOrderFlag)
            Me._OnlineOrderFlag = Me.SetValidValue(value)
            Me.ReportPropertyChanged(PropertyInfoOnlineOrderFlag, Me._OnlineOrderFlag)
        End Set
    End Property
    Private _OnlineOrderFlag As Global.System.Nullable(Of Global.System.Boolean)
    Private Shared _piOnlineOrderFlag As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoOnlineOrderFlag As Global.System.Reflection.PropertyInfo
        Get
            If _piOnlineOrderFlag Is Nothing Then
                _piOnlineOrderFlag = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesOrder), "OnlineOrderFlag")
            End If
            Return _piOnlineOrderFlag
        End Get
    End Property

    '''<summary>
    ''' There are no comments for AccountNumber in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.NullableConstraintAttribute(True), Global.System.Data.Objects.MaxLengthConstraintAttribute(15)> _
    Public Property AccountNumber() As Global.System.String
        Get
            Return Me._AccountNumber
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging(PropertyInfoAccountNumber, Me._AccountNumber)
            Me._AccountNumber = Me.SetValidValue(value, True, 15, True)
            Me.ReportPropertyChanged(PropertyInfoAccountNumber, Me._AccountNumber)
        End Set
    End Property
    Private _AccountNumber As Global.System.String
    Private Shared _piAccountNumber As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoAccountNumber As Global.System.Reflection.PropertyInfo
        Get
            If _piAccountNumber Is Nothing Then
                _piAccountNumber = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesOrder), "AccountNumber")
            End If
            Return _piAccountNumber
        End Get
    End Property

    '''<summary>
    ''' There are no comments for TaxAmt in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.PrecisionAndScaleConstraintAttribute(19, 4), Global.System.Data.Objects.NullableConstraintAttribute(True)> _
    Public Property TaxAmt() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._TaxAmt
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Decimal))
            Me.ReportPropertyChanging(PropertyInfoTaxAmt, Me._TaxAmt)
            Me._TaxAmt = Me.SetValidValue(value, 19, 4)
            Me.ReportPropertyChanged(PropertyInfoTaxAmt, Me._TaxAmt)
        End Set
    End Property
    Private _TaxAmt As Global.System.Nullable(Of Global.System.Decimal)
    Private Shared _piTaxAmt As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoTaxAmt As Global.System.Reflection.PropertyInfo
        Get
            If _piTaxAmt Is Nothing Then
                _piTaxAmt = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesOrder), "TaxAmt")
            End If
            Return _piTaxAmt
        End Get
    End Property

    '''<summary>
    ''' There are no comments for TotalDue in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.PrecisionAndScaleConstraintAttribute(19, 4), Global.System.Data.Objects.NullableConstraintAttribute(True)> _
    Public Property TotalDue() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._TotalDue
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Decimal))
            Me.ReportPropertyChanging(PropertyInfoTotalDue, Me._TotalDue)
            Me._TotalDue = Me.SetValidValue(value, 19, 4)
            Me.ReportPropertyChanged(PropertyInfoTotalDue, Me._TotalDue)
        End Set
    End Property
    Private _TotalDue As Global.System.Nullable(Of Global.System.Decimal)
    Private Shared _piTotalDue As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoTotalDue As Global.System.Reflection.PropertyInfo
        Get
            If _piTotalDue Is Nothing Then
                _piTotalDue = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesOrder), "TotalDue")
            End If
            Return _piTotalDue
        End Get
    End Property

#End Region

End Class

'''<summary>
''' There are no comments for AdventureWorksV3Model.SalesPerson in the schema.
'''</summary>
<Global.System.Data.Objects.EntityTypeAttribute(SchemaName:="AdventureWorksV3Model", TypeName:="SalesPerson")> _
Public Class SalesPerson
    Inherits Global.System.Data.Objects.Entity

#Region "Constructors"

    '''<summary>
    ''' Create a new SalesPerson object.
    '''</summary>
    Public Sub New()
        If Me.GetType() Is GetType(SalesPerson) Then
            Me.DoFinalConstruction()
        End If
    End Sub

    '''<summary>
    ''' Create a new SalesPerson object.
    '''</summary>
    '''<param name="salesPersonID">Initial value of the SalesPersonID property.</param>
    Public Sub New(ByVal salesPersonID As Global.System.Int32)
        Me.SalesPersonID = salesPersonID
        If Me.GetType() Is GetType(SalesPerson) Then
            Me.DoFinalConstruction()
        End If
    End Sub

#End Region

#Region "Simple Properties"

    '''<summary>
    ''' There are no comments for SalesPersonID in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.NullableConstraintAttribute(False)> _
    Public Property SalesPersonID() As Global.System.Int32
        Get
            Return Me._SalesPersonID
        End Get
        Set(ByVal value As Global.System.Int32)
            Me.ReportPropertyChanging(PropertyInfoSalesPersonID, Me._SalesPersonID)
            Me._SalesPersonID = Me.SetValidValue(value)
            Me.ReportPropertyChanged(PropertyInfoSalesPersonID, Me._SalesPersonID)
        End Set
    End Property
    Private _SalesPersonID As Global.System.Int32
    Private Shared _piSalesPersonID As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoSalesPersonID As Global.System.Reflection.PropertyInfo
        Get
            If _piSalesPersonID Is Nothing Then
                _piSalesPersonID = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesPerson), "SalesPersonID")
            End If
            Return _piSalesPersonID
        End Get
    End Property

    '''<summary>
    ''' There are no comments for FirstName in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.NullableConstraintAttribute(True), Global.System.Data.Objects.MaxLengthConstraintAttribute(50)> _
    Public Property FirstName() As Global.System.String
        Get
            Return Me._FirstName
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging(PropertyInfoFirstName, Me._FirstName)
            Me._FirstName = Me.SetValidValue(value, True, 50, True)
            Me.ReportPropertyChanged(PropertyInfoFirstName, Me._FirstName)
        End Set
    End Property
    Private _FirstName As Global.System.String
    Private Shared _piFirstName As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoFirstName As Global.System.Reflection.PropertyInfo
        Get
            If _piFirstName Is Nothing Then
                _piFirstName = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesPerson), "FirstName")
            End If
            Return _piFirstName
        End Get
    End Property

    '''<summary>
    ''' There are no comments for MiddleName in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.NullableConstraintAttribute(True), Global.System.Data.Objects.MaxLengthConstraintAttribute(50)> _
    Public Property MiddleName() As Global.System.String
        Get
            Return Me._MiddleName
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging(PropertyInfoMiddleName, Me._MiddleName)
            Me._MiddleName = Me.SetValidValue(value, True, 50, True)
            Me.ReportPropertyChanged(PropertyInfoMiddleName, Me._MiddleName)
        End Set
    End Property
    Private _MiddleName As Global.System.String
    Private Shared _piMiddleName As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoMiddleName As Global.System.Reflection.PropertyInfo
        Get
            If _piMiddleName Is Nothing Then
                _piMiddleName = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesPerson), "MiddleName")
            End If
            Return _piMiddleName
        End Get
    End Property

    '''<summary>
    ''' There are no comments for LastName in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.NullableConstraintAttribute(True), Global.System.Data.Objects.MaxLengthConstraintAttribute(50)> _
    Public Property LastName() As Global.System.String
        Get
            Return Me._LastName
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging(PropertyInfoLastName, Me._LastName)
            Me._LastName = Me.SetValidValue(value, True, 50, True)
            Me.ReportPropertyChanged(PropertyInfoLastName, Me._LastName)
        End Set
    End Property
    Private _LastName As Global.System.String
    Private Shared _piLastName As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoLastName As Global.System.Reflection.PropertyInfo
        Get
            If _piLastName Is Nothing Then
                _piLastName = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesPerson), "LastName")
            End If
            Return _piLastName
        End Get
    End Property

    '''<summary>
    ''' There are no comments for Title in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.NullableConstraintAttribute(True), Global.System.Data.Objects.MaxLengthConstraintAttribute(50)> _
    Public Property Title() As Global.System.String
        Get
            Return Me._Title
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging(PropertyInfoTitle, Me._Title)
            Me._Title = Me.SetValidValue(value, True, 50, True)
            Me.ReportPropertyChanged(PropertyInfoTitle, Me._Title)
        End Set
    End Property
    Private _Title As Global.System.String
    Private Shared _piTitle As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoTitle As Global.System.Reflection.PropertyInfo
        Get
            If _piTitle Is Nothing Then
                _piTitle = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesPerson), "Title")
            End If
            Return _piTitle
        End Get
    End Property

    '''<summary>
    ''' There are no comments for HireDate in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.DateTimeRangeConstraintAttribute("1753-01-01T00:00:00.000Z", "9999-12-31T23:59:59.997Z"), Global.System.Data.Objects.NullableConstraintAttribute(True)> _
    Public Property HireDate() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._HireDate
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            Me.ReportPropertyChanging(PropertyInfoHireDate, Me._HireDate)
            Me._HireDate = Me.SetValidValue(value, Global.System.DateTimeKind.Unspecified, True)
            Me.ReportPropertyChanged(PropertyInfoHireDate, Me._HireDate)
        End Set
    End Property
    Private _HireDate As Global.System.Nullable(Of Global.System.DateTime)
    Private Shared _piHireDate As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoHireDate As Global.System.Reflection.PropertyInfo
        Get
            If _piHireDate Is Nothing Then
                _piHireDate = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesPerson), "HireDate")
            End If
            Return _piHireDate
        End Get
    End Property

    '''<summary>
    ''' There are no comments for SalesQuota in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.PrecisionAndScaleConstraintAttribute(19, 4), Global.System.Data.Objects.NullableConstraintAttribute(True)> _
    Public Property SalesQuota() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SalesQuota
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Decimal))
            Me.ReportPropertyChanging(PropertyInfoSalesQuota, Me._SalesQuota)
            Me._SalesQuota = Me.SetValidValue(value, 19, 4)
            Me.ReportPropertyChanged(PropertyInfoSalesQuota, Me._SalesQuota)
        End Set
    End Property
    Private _SalesQuota As Global.System.Nullable(Of Global.System.Decimal)
    Private Shared _piSalesQuota As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoSalesQuota As Global.System.Reflection.PropertyInfo
        Get
            If _piSalesQuota Is Nothing Then
                _piSalesQuota = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesPerson), "SalesQuota")
            End If
            Return _piSalesQuota
        End Get
    End Property

    '''<summary>
    ''' There are no comments for Bonus in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.PrecisionAndScaleConstraintAttribute(19, 4), Global.System.Data.Objects.NullableConstraintAttribute(True)> _
    Public Property Bonus() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._Bonus
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Decimal))
            Me.ReportPropertyChanging(PropertyInfoBonus, Me._Bonus)
            Me._Bonus = Me.SetValidValue(value, 19, 4)
            Me.ReportPropertyChanged(PropertyInfoBonus, Me._Bonus)
        End Set
    End Property
    Private _Bonus As Global.System.Nullable(Of Global.System.Decimal)
    Private Shared _piBonus As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoBonus As Global.System.Reflection.PropertyInfo
        Get
            If _piBonus Is Nothing Then
                _piBonus = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesPerson), "Bonus")
            End If
            Return _piBonus
        End Get
    End Property

    '''<summary>
    ''' There are no comments for SalesYTD in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.PrecisionAndScaleConstraintAttribute(19, 4), Global.System.Data.Objects.NullableConstraintAttribute(True)> _
    Public Property SalesYTD() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SalesYTD
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Decimal))
            Me.ReportPropertyChanging(PropertyInfoSalesYTD, Me._SalesYTD)
            Me._SalesYTD = Me.SetValidValue(value, 19, 4)
            Me.ReportPropertyChanged(PropertyInfoSalesYTD, Me._SalesYTD)
        End Set
    End Property
    Private _SalesYTD As Global.System.Nullable(Of Global.System.Decimal)
    Private Shared _piSalesYTD As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoSalesYTD As Global.System.Reflection.PropertyInfo
        Get
            If _piSalesYTD Is Nothing Then
                _piSalesYTD = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesPerson), "SalesYTD")
            End If
            Return _piSalesYTD
        End Get
    End Property

    '''<summary>
    ''' There are no comments for SalesLastYear in the schema.
    '''</summary>
    <Global.System.Data.Objects.ScalarFieldAttribute(), Global.System.Data.Objects.PrecisionAndScaleConstraintAttribute(19, 4), Global.System.Data.Objects.NullableConstraintAttribute(True)> _
    Public Property SalesLastYear() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._SalesLastYear
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Decimal))
            Me.ReportPropertyChanging(PropertyInfoSalesLastYear, Me._SalesLastYear)
            Me._SalesLastYear = Me.SetValidValue(value, 19, 4)
            Me.ReportPropertyChanged(PropertyInfoSalesLastYear, Me._SalesLastYear)
        End Set
    End Property
    Private _SalesLastYear As Global.System.Nullable(Of Global.System.Decimal)
    Private Shared _piSalesLastYear As Global.System.Reflection.PropertyInfo
    Private Shared ReadOnly Property PropertyInfoSalesLastYear As Global.System.Reflection.PropertyInfo
        Get
            If _piSalesLastYear Is Nothing Then
                _piSalesLastYear = Global.System.Data.Objects.DataObject.GetPropertyInfo(GetType(SalesPerson), "SalesLastYear")
            End If
            Return _piSalesLastYear
        End Get
    End Property

#End Region

End Class

#End Region

#Region "Relationships"

<Global.System.Data.Objects.RelationshipAttribute(Kind:=Global.System.Data.Objects.RelationshipKind.Association)> _
Public Class FK_SalesOrder_SalesPerson

    Private Shared SalesPersonToSalesOrder As New Global.System.Data.Objects.Navigation( _
        "AdventureWorksV3Model.FK_SalesOrder_SalesPerson", "SalesPerson", "SalesOrder", _
        AddressOf FK_SalesOrder_SalesPerson.GetRelatedSalesPersonRef, _
        AddressOf FK_SalesOrder_SalesPerson.GetRelatedSalesOrderEntities)

    Private Sub New()
    End Sub

    Private Shared Function GetRelatedSalesPersonRef(ByVal salesOrder As Global.System.Data.Objects.IEntity) As Global.System.Data.Objects.IRelatedEnd
        Return GetSalesPersonRef(CType(salesOrder, AdventureWorksV3Model.SalesOrder))
    End Function
    Private Shared Function GetRelatedSalesOrderEntities(ByVal salesPerson As Global.System.Data.Objects.IEntity) As Global.System.Data.Objects.IRelatedEnd
        Return FK_SalesOrder_SalesPerson.GetSalesOrderEntities(CType(salesPerson, AdventureWorksV3Model.SalesPerson))
    End Function

    Public Shared Function GetSalesPerson(ByVal salesOrder As SalesOrder) As AdventureWorksV3Model.SalesPerson
        If (salesOrder Is Nothing) Then
            Throw New ArgumentNullException("salesOrder")
        End If
        Return FK_SalesOrder_SalesPerson.GetSalesPersonRef(salesOrder).Value
    End Function

    Public Shared Function GetSalesPersonRef(ByVal salesOrder As SalesOrder) As Global.System.Data.Objects.EntityRef(Of AdventureWorksV3Model.SalesPerson)
        If (salesOrder Is Nothing) Then
            Throw New ArgumentNullException("salesOrder")
        End If
        Return salesOrder.Relationships.GetRelatedRef(Of AdventureWorksV3Model.SalesPerson)(FK_SalesOrder_SalesPerson.SalesPersonToSalesOrder.Reverse)
    End Function

    Public Shared Function GetSalesOrderEntities(ByVal salesPerson As SalesPerson) As Global.System.Data.Objects.EntityCollection(Of AdventureWorksV3Model.SalesOrder)
        If (salesPerson Is Nothing) Then
            Throw New ArgumentNullException("salesPerson")
        End If
        Return salesPerson.Relationships.GetRelatedCollection(Of AdventureWorksV3Model.SalesOrder)(FK_SalesOrder_SalesPerson.SalesPersonToSalesOrder)
    End Function
End Class

#End Region
