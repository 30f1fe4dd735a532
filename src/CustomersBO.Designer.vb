Option Strict On
Option Explicit On


<System.Serializable()> _
Public Class CustomersBO
	Inherits MicroFour.StrataFrame.Business.BusinessLayer

	'Component overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	'NOTA: The following procedure is required by the Component Designer
	'It can be modified using the Component Designer.  Do not modify it
	'using the code editor.
	<System.Diagnostics.DebuggerNonUserCode()> Private Sub InitializeComponent()
		'
		'CustomersBO
		'
	End Sub

#Region " Private Shared Members "
	Private Shared _PrimaryKeyFields() As String = New String() {"cust_pk"}
#End Region

	Public Enum CustomersBOFieldNames
		cust_pk
		cust_Company
		cust_Prefix
		cust_FirstName
		cust_MiddleName
		cust_LastName
		cust_Suffix
		cust_Address1
		cust_Address2
		cust_City
		cust_State
		cust_Postal
		cust_Country
		cust_Email
		cust_PhoneDay
		cust_PhoneDayType
		cust_PhoneNight
		cust_PhoneNightType
		cust_Created
		cust_Version
		CUSTOM_FIELD
	End Enum

	''' <summary>
	''' All collections based on <see cref="RequiredFieldsCollection"/> are read/write during design time
	''' and read during run time.
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks>
	''' Use the returned <see cref="RequiredFieldsCollection"/> to specify the fields that must be
	''' filled in.  To specify a required field in the Properties window, click the ellipses
	''' for the <see cref="RequiredFields"/> property, click <b>[New Required Field]</b>, and then choose
	''' the field name from the <see cref="RequiredField.Name"/> drop-down.
	''' </remarks>
	<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
	  System.ComponentModel.Browsable(False)> _
	Public Overrides Property RequiredFields() As MicroFour.StrataFrame.Business.RequiredFieldsCollection
		Get
			Return MyBase.RequiredFields
		End Get
		Set(ByVal value As MicroFour.StrataFrame.Business.RequiredFieldsCollection)
			MyBase.RequiredFields = value
		End Set
	End Property

	''' <summary>
	''' Gets or Sets the parent relationship for this Business Object.  By default all new Business Objects
	''' will not have a parent.  If you wish to establish a parent relationship in code at run-time
	''' you must assign one to the ParentRelationship property.  Assigning one sets the ChildCollection
	''' property on the parent Business Object to true, so all you have to do is determine which children
	''' you wish to retrieve based on the parent's PrimaryKeyValue.
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks>
	''' At design time, if you add a Business Object as a child to another Business Object, then the parent
	''' relationship will established and the ChildCollection property of the parent will be set to True.
	''' You must still also specify on which fields the join will take place in either code or at design
	''' time through the ParentRelationship's Properties collection.
	''' At runtime, begin to join against the parent by assigning a new ParentRelationship.  Assign the
	''' ParentFields collection if you wish to not only fetch related records. You can further limit the
	''' fetch by assigning a ParentConditions.conditionExpression to the ParentRelationship.Conditions
	''' collection as well.
	''' </remarks>
	<System.ComponentModel.Browsable(False), _
	  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public Overrides Property ParentRelationship() As MicroFour.StrataFrame.Business.IBusinessParentRelationship
		Get
			Return MyBase.ParentRelationship
		End Get
		Set(ByVal value As MicroFour.StrataFrame.Business.IBusinessParentRelationship)
			MyBase.ParentRelationship = value
		End Set
	End Property

	''' <summary>
	''' Gets a list of all fields in the table contained within brackets, separated by commas.
	''' </summary>
	Protected Overrides ReadOnly Property AllFieldNames() As String
		Get
			Return "[cust_pk],[cust_Company],[cust_Prefix],[cust_FirstName],[cust_MiddleName],[cust_LastName],[cust_Suffix],[cust_Address1],[cust_Address2],[cust_City],[cust_State],[cust_Postal],[cust_Country],[cust_Email],[cust_PhoneDay],[cust_PhoneDayType],[cust_PhoneNight],[cust_PhoneNightType],[cust_Created],[cust_Version]"
		End Get
	End Property

	''' <summary>
	''' Gets the database object name in which the table or view resides.
	''' </summary>
	''' <remarks>
	''' This value is used by <see cref="FillDataTable(CommandSpecification, Boolean)"/>
	''' to determine the name of the stored procedure to execute.
	''' </remarks>
	Public Overrides ReadOnly Property [Database]() As String
		Get
			Return "StrataFrameSample"
		End Get
	End Property

	''' <summary>
	''' Gets an array of field names that make up the primary key for this business object.
	''' </summary>
	Public Overrides ReadOnly Property PrimaryKeyFields() As String()
		Get
			Return CustomersBO._PrimaryKeyFields
		End Get
	End Property

	''' <summary>
	''' Gets the name of the table on which this business object is based.
	''' </summary>
	Public Overrides ReadOnly Property TableName() As String
		Get
			Return "Customers"
		End Get
	End Property

	''' <summary>
	''' Gets the schema name of the database object in which the table or view resides.
	''' </summary>
	''' <remarks>
	''' This value is used by <see cref="FillDataTable(CommandSpecification, Boolean)"/>
	''' to determine the name of the stored procedure to execute.
	''' </remarks>
	Public Overrides ReadOnly Property TableSchema() As String
		Get
			Return "dbo"
		End Get
	End Property

	Protected Overrides Function CreateTableSchema() As System.Data.DataColumn()
		Dim aryColumns(19) As DataColumn
		aryColumns(0) = New DataColumn("cust_pk", GetType(System.Int32))
		aryColumns(1) = New DataColumn("cust_Company", GetType(System.String))
		aryColumns(2) = New DataColumn("cust_Prefix", GetType(System.String))
		aryColumns(3) = New DataColumn("cust_FirstName", GetType(System.String))
		aryColumns(4) = New DataColumn("cust_MiddleName", GetType(System.String))
		aryColumns(5) = New DataColumn("cust_LastName", GetType(System.String))
		aryColumns(6) = New DataColumn("cust_Suffix", GetType(System.String))
		aryColumns(7) = New DataColumn("cust_Address1", GetType(System.String))
		aryColumns(8) = New DataColumn("cust_Address2", GetType(System.String))
		aryColumns(9) = New DataColumn("cust_City", GetType(System.String))
		aryColumns(10) = New DataColumn("cust_State", GetType(System.String))
		aryColumns(11) = New DataColumn("cust_Postal", GetType(System.String))
		aryColumns(12) = New DataColumn("cust_Country", GetType(System.String))
		aryColumns(13) = New DataColumn("cust_Email", GetType(System.String))
		aryColumns(14) = New DataColumn("cust_PhoneDay", GetType(System.String))
		aryColumns(15) = New DataColumn("cust_PhoneDayType", GetType(System.Int32))
		aryColumns(16) = New DataColumn("cust_PhoneNight", GetType(System.String))
		aryColumns(17) = New DataColumn("cust_PhoneNightType", GetType(System.Int32))
		aryColumns(18) = New DataColumn("cust_Created", GetType(System.DateTime))
		aryColumns(19) = New DataColumn("cust_Version", GetType(System.Int32))

		Return aryColumns
	End Function

	''' <summary>
	''' Adds a broken rule (error message) related to a certain field.  This broken rule is automatically cleared as soon as the field has been validated as a good value.
	''' </summary>
	Protected Overloads Sub AddBrokenRule(ByVal Field As CustomersBOFieldNames, ByVal ErrorMessage As String)
		MyBase.AddBrokenRule(Field, ErrorMessage)
	End Sub

	''' <summary>
	''' Adds a broken rule (error message) related to a certain field.  This broken rule is automatically cleared as soon as the field has been validated as a good value.
	''' </summary>
	Protected Overloads Sub AddBrokenRule(ByVal FieldName As String, ByVal ErrorMessage As String)
		MyBase.AddBrokenRule(FieldName, ErrorMessage)
	End Sub

	''' <summary>
	''' Adds a broken rule (error message) related to a certain field by getting the text from the lngStringDictionary.
	''' </summary>
	Protected Overloads Sub AddBrokenRuleByKey(ByVal Field As CustomersBOFieldNames, ByVal ErrorMessageKey As String)
		MyBase.AddBrokenRuleByKey(Field, ErrorMessageKey)
	End Sub

	''' <summary>
	''' Adds a broken rule (error message) related to a certain field by getting the text from the lngStringDictionary.
	''' </summary>
	Protected Overloads Sub AddBrokenRuleByKey(ByVal FieldName As String, ByVal ErrorMessageKey As String)
		MyBase.AddBrokenRuleByKey(FieldName, ErrorMessageKey)
	End Sub

	Private Shared _AllFieldsList As System.Collections.Generic.List(Of String)

	''' <summary>
	''' Gets a list of all of the fields in the table.
	''' </summary>
	Public Overrides ReadOnly Property AllFieldsList() As System.Collections.Generic.List(Of String)
		Get
			Return CustomersBO._AllFieldsList
		End Get
	End Property

	Private Shared _FieldDbTypes As System.Collections.Generic.Dictionary(Of String, System.Data.DbType)

	'''<summary>
	'''Gets a Dictionary of fields and their corresponding DbType.
	'''</summary>
	Public Overrides ReadOnly Property FieldDbTypes() As System.Collections.Generic.Dictionary(Of String, System.Data.DbType)
		Get
			Return CustomersBO._FieldDbTypes
		End Get
	End Property

	Private Shared _FieldEnums As MicroFour.StrataFrame.Business.BusinessLayerFieldEnumDictionary

	''' <summary>
	''' Gets a Dictionary of fields and their corresponding Enum
	''' </summary>
	Public Overrides ReadOnly Property FieldEnums() As MicroFour.StrataFrame.Business.BusinessLayerFieldEnumDictionary
		Get
			Return CustomersBO._FieldEnums
		End Get
	End Property

	Private Shared _FieldLengths As Dictionary(Of String, Integer)

	''' <summary>
	''' Gets a Dictionary of fields and their corresponding char length.
	''' </summary>
	Public Overrides ReadOnly Property FieldLengths() As Dictionary(Of String, Integer)
		Get
			Return CustomersBO._FieldLengths
		End Get
	End Property

	Private Shared _FieldNativeDbTypes As Dictionary(Of String, Integer)

	''' <summary>
	''' Gets a Dictionary of fields and their corresponding SQL Server native type code.
	''' </summary>
	Public Overrides ReadOnly Property FieldNativeDbTypes() As Dictionary(Of String, Integer)
		Get
			Return CustomersBO._FieldNativeDbTypes
		End Get
	End Property

	Private Shared _FieldPermissionKeys As Dictionary(Of String, String)

	''' <summary>
	''' Gets a Dictionary of fields and their corresponding Permission keys
	''' </summary>
	Public Overrides ReadOnly Property FieldPermissionKeys() As Dictionary(Of String, String)
		Get
			Return CustomersBO._FieldPermissionKeys
		End Get
	End Property

#Region " Public Properties "
#Region " Field Properties "
	''' <summary>
	''' Allows read/write access to the cust_pk field
	''' </summary>
	<System.ComponentModel.Description("cust_pk"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_pk() As Integer
		Get
			Return CType(CurrentRow("cust_pk"), Integer)
		End Get
		Set(ByVal Value As Integer)
			CurrentRow("cust_pk") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_Company field
	''' </summary>
	<System.ComponentModel.Description("cust_Company"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_Company() As String
		Get
			Return CType(CurrentRow("cust_Company"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_Company") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_Prefix field
	''' </summary>
	<System.ComponentModel.Description("cust_Prefix"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_Prefix() As String
		Get
			Return CType(CurrentRow("cust_Prefix"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_Prefix") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_FirstName field
	''' </summary>
	<System.ComponentModel.Description("cust_FirstName"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_FirstName() As String
		Get
			Return CType(CurrentRow("cust_FirstName"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_FirstName") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_MiddleName field
	''' </summary>
	<System.ComponentModel.Description("cust_MiddleName"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_MiddleName() As String
		Get
			Return CType(CurrentRow("cust_MiddleName"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_MiddleName") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_LastName field
	''' </summary>
	<System.ComponentModel.Description("cust_LastName"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_LastName() As String
		Get
			Return CType(CurrentRow("cust_LastName"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_LastName") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_Suffix field
	''' </summary>
	<System.ComponentModel.Description("cust_Suffix"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_Suffix() As String
		Get
			Return CType(CurrentRow("cust_Suffix"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_Suffix") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_Address1 field
	''' </summary>
	<System.ComponentModel.Description("cust_Address1"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_Address1() As String
		Get
			Return CType(CurrentRow("cust_Address1"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_Address1") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_Address2 field
	''' </summary>
	<System.ComponentModel.Description("cust_Address2"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_Address2() As String
		Get
			Return CType(CurrentRow("cust_Address2"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_Address2") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_City field
	''' </summary>
	<System.ComponentModel.Description("cust_City"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_City() As String
		Get
			Return CType(CurrentRow("cust_City"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_City") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_State field
	''' </summary>
	<System.ComponentModel.Description("cust_State"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_State() As String
		Get
			Return CType(CurrentRow("cust_State"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_State") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_Postal field
	''' </summary>
	<System.ComponentModel.Description("cust_Postal"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_Postal() As String
		Get
			Return CType(CurrentRow("cust_Postal"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_Postal") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_Country field
	''' </summary>
	<System.ComponentModel.Description("cust_Country"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_Country() As String
		Get
			Return CType(CurrentRow("cust_Country"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_Country") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_Email field
	''' </summary>
	<System.ComponentModel.Description("cust_Email"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_Email() As String
		Get
			Return CType(CurrentRow("cust_Email"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_Email") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_PhoneDay field
	''' </summary>
	<System.ComponentModel.Description("cust_PhoneDay"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_PhoneDay() As String
		Get
			Return CType(CurrentRow("cust_PhoneDay"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_PhoneDay") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_PhoneDayType field
	''' </summary>
	<System.ComponentModel.Description("cust_PhoneDayType"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_PhoneDayType() As Integer
		Get
			Return CType(CurrentRow("cust_PhoneDayType"), Integer)
		End Get
		Set(ByVal Value As Integer)
			CurrentRow("cust_PhoneDayType") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_PhoneNight field
	''' </summary>
	<System.ComponentModel.Description("cust_PhoneNight"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_PhoneNight() As String
		Get
			Return CType(CurrentRow("cust_PhoneNight"), String)
		End Get
		Set(ByVal Value As String)
			CurrentRow("cust_PhoneNight") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_PhoneNightType field
	''' </summary>
	<System.ComponentModel.Description("cust_PhoneNightType"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_PhoneNightType() As Integer
		Get
			Return CType(CurrentRow("cust_PhoneNightType"), Integer)
		End Get
		Set(ByVal Value As Integer)
			CurrentRow("cust_PhoneNightType") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_Created field
	''' </summary>
	<System.ComponentModel.Description("cust_Created"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_Created() As DateTime
		Get
			Return CType(CurrentRow("cust_Created"), DateTime)
		End Get
		Set(ByVal Value As DateTime)
			CurrentRow("cust_Created") = Value
		End Set
	End Property


	''' <summary>
	''' Allows read/write access to the cust_Version field
	''' </summary>
	<System.ComponentModel.Description("cust_Version"), _
		  System.ComponentModel.Browsable(False), _
		  System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
		  MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditorAttribute()> _
	Public Property cust_Version() As Integer
		Get
			Return CType(CurrentRow("cust_Version"), Integer)
		End Get
		Set(ByVal Value As Integer)
			CurrentRow("cust_Version") = Value
		End Set
	End Property
#End Region
#End Region

	Public Overrides Function GetFieldEnumType() As System.Type
		Return GetType(CustomersBOFieldNames)
	End Function

	Protected Overrides Function CreateNewFieldSecurityEventArgs(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As MicroFour.StrataFrame.Security.PermissionInfo) As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgsBase
		Return New MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of CustomersBOFieldNames)(Field, CustomField, PermissionKey, Perm)
	End Function

	Public Shadows Event CheckFieldSecurity(ByVal sender As Object, ByVal e As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of CustomersBOFieldNames))
	Protected Overrides Sub OnCheckFieldSecurity(ByVal e As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgsBase)
		RaiseEvent CheckFieldSecurity(Me, DirectCast(e, MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of CustomersBOFieldNames)))
	End Sub

#Region " Creating Custom Descriptors  "
	Private Shared _AreCustomDescriptorsEvaluated As Boolean = False
	''' <summary>
	''' Used in the constructor to determine if it is the first
	''' instance of this BO to be created. It then turns around
	''' and sets the value to True.
	''' </summary>
	Protected Overrides ReadOnly Property AreCustomDescriptorsEvaluated() As Boolean
		Get
			Dim res As Boolean = _AreCustomDescriptorsEvaluated
			_AreCustomDescriptorsEvaluated = True
			Return res
		End Get
	End Property


	Private Class FieldDescriptor
		Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor(Of CustomersBOFieldNames)

		Private Shared _ComponentType As Type = GetType(CustomersBO)
		Public Sub New(ByVal [field] As CustomersBOFieldNames, ByVal fieldType As Type)
			MyBase.New([field], fieldType)
		End Sub

		Public Overrides Function GetValue(ByVal component As Object) As Object
			Select Case Field
				Case CustomersBOFieldNames.cust_pk
					Return CType(component, CustomersBO).cust_pk
				Case CustomersBOFieldNames.cust_Company
					Return CType(component, CustomersBO).cust_Company
				Case CustomersBOFieldNames.cust_Prefix
					Return CType(component, CustomersBO).cust_Prefix
				Case CustomersBOFieldNames.cust_FirstName
					Return CType(component, CustomersBO).cust_FirstName
				Case CustomersBOFieldNames.cust_MiddleName
					Return CType(component, CustomersBO).cust_MiddleName
				Case CustomersBOFieldNames.cust_LastName
					Return CType(component, CustomersBO).cust_LastName
				Case CustomersBOFieldNames.cust_Suffix
					Return CType(component, CustomersBO).cust_Suffix
				Case CustomersBOFieldNames.cust_Address1
					Return CType(component, CustomersBO).cust_Address1
				Case CustomersBOFieldNames.cust_Address2
					Return CType(component, CustomersBO).cust_Address2
				Case CustomersBOFieldNames.cust_City
					Return CType(component, CustomersBO).cust_City
				Case CustomersBOFieldNames.cust_State
					Return CType(component, CustomersBO).cust_State
				Case CustomersBOFieldNames.cust_Postal
					Return CType(component, CustomersBO).cust_Postal
				Case CustomersBOFieldNames.cust_Country
					Return CType(component, CustomersBO).cust_Country
				Case CustomersBOFieldNames.cust_Email
					Return CType(component, CustomersBO).cust_Email
				Case CustomersBOFieldNames.cust_PhoneDay
					Return CType(component, CustomersBO).cust_PhoneDay
				Case CustomersBOFieldNames.cust_PhoneDayType
					Return CType(component, CustomersBO).cust_PhoneDayType
				Case CustomersBOFieldNames.cust_PhoneNight
					Return CType(component, CustomersBO).cust_PhoneNight
				Case CustomersBOFieldNames.cust_PhoneNightType
					Return CType(component, CustomersBO).cust_PhoneNightType
				Case CustomersBOFieldNames.cust_Created
					Return CType(component, CustomersBO).cust_Created
				Case CustomersBOFieldNames.cust_Version
					Return CType(component, CustomersBO).cust_Version
				Case Else
					Throw New MicroFour.StrataFrame.Business.BusinessLayerException("Field not supported.")
			End Select
		End Function

		Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
			Select Case Field
				Case CustomersBOFieldNames.cust_pk
					CType(component, CustomersBO).cust_pk = CType(value, Integer)
				Case CustomersBOFieldNames.cust_Company
					CType(component, CustomersBO).cust_Company = CType(value, String)
				Case CustomersBOFieldNames.cust_Prefix
					CType(component, CustomersBO).cust_Prefix = CType(value, String)
				Case CustomersBOFieldNames.cust_FirstName
					CType(component, CustomersBO).cust_FirstName = CType(value, String)
				Case CustomersBOFieldNames.cust_MiddleName
					CType(component, CustomersBO).cust_MiddleName = CType(value, String)
				Case CustomersBOFieldNames.cust_LastName
					CType(component, CustomersBO).cust_LastName = CType(value, String)
				Case CustomersBOFieldNames.cust_Suffix
					CType(component, CustomersBO).cust_Suffix = CType(value, String)
				Case CustomersBOFieldNames.cust_Address1
					CType(component, CustomersBO).cust_Address1 = CType(value, String)
				Case CustomersBOFieldNames.cust_Address2
					CType(component, CustomersBO).cust_Address2 = CType(value, String)
				Case CustomersBOFieldNames.cust_City
					CType(component, CustomersBO).cust_City = CType(value, String)
				Case CustomersBOFieldNames.cust_State
					CType(component, CustomersBO).cust_State = CType(value, String)
				Case CustomersBOFieldNames.cust_Postal
					CType(component, CustomersBO).cust_Postal = CType(value, String)
				Case CustomersBOFieldNames.cust_Country
					CType(component, CustomersBO).cust_Country = CType(value, String)
				Case CustomersBOFieldNames.cust_Email
					CType(component, CustomersBO).cust_Email = CType(value, String)
				Case CustomersBOFieldNames.cust_PhoneDay
					CType(component, CustomersBO).cust_PhoneDay = CType(value, String)
				Case CustomersBOFieldNames.cust_PhoneDayType
					CType(component, CustomersBO).cust_PhoneDayType = CType(value, Integer)
				Case CustomersBOFieldNames.cust_PhoneNight
					CType(component, CustomersBO).cust_PhoneNight = CType(value, String)
				Case CustomersBOFieldNames.cust_PhoneNightType
					CType(component, CustomersBO).cust_PhoneNightType = CType(value, Integer)
				Case CustomersBOFieldNames.cust_Created
					CType(component, CustomersBO).cust_Created = CType(value, DateTime)
				Case CustomersBOFieldNames.cust_Version
					CType(component, CustomersBO).cust_Version = CType(value, Integer)
				Case Else
					Throw New MicroFour.StrataFrame.Business.BusinessLayerException("Field not supported.")
			End Select

		End Sub

		Public Overrides ReadOnly Property ComponentType() As System.Type
			Get
				Return _ComponentType
			End Get
		End Property
	End Class

	Private Shared _PropertyDescriptors As MicroFour.StrataFrame.Business.PropertyDescriptorDictionary
	Shared Sub New()
		_PropertyDescriptors = New MicroFour.StrataFrame.Business.PropertyDescriptorDictionary(25)
		_PropertyDescriptors.Add("cust_pk", New FieldDescriptor(CustomersBOFieldNames.cust_pk, GetType(Integer)))
		_PropertyDescriptors.Add("cust_Company", New FieldDescriptor(CustomersBOFieldNames.cust_Company, GetType(String)))
		_PropertyDescriptors.Add("cust_Prefix", New FieldDescriptor(CustomersBOFieldNames.cust_Prefix, GetType(String)))
		_PropertyDescriptors.Add("cust_FirstName", New FieldDescriptor(CustomersBOFieldNames.cust_FirstName, GetType(String)))
		_PropertyDescriptors.Add("cust_MiddleName", New FieldDescriptor(CustomersBOFieldNames.cust_MiddleName, GetType(String)))
		_PropertyDescriptors.Add("cust_LastName", New FieldDescriptor(CustomersBOFieldNames.cust_LastName, GetType(String)))
		_PropertyDescriptors.Add("cust_Suffix", New FieldDescriptor(CustomersBOFieldNames.cust_Suffix, GetType(String)))
		_PropertyDescriptors.Add("cust_Address1", New FieldDescriptor(CustomersBOFieldNames.cust_Address1, GetType(String)))
		_PropertyDescriptors.Add("cust_Address2", New FieldDescriptor(CustomersBOFieldNames.cust_Address2, GetType(String)))
		_PropertyDescriptors.Add("cust_City", New FieldDescriptor(CustomersBOFieldNames.cust_City, GetType(String)))
		_PropertyDescriptors.Add("cust_State", New FieldDescriptor(CustomersBOFieldNames.cust_State, GetType(String)))
		_PropertyDescriptors.Add("cust_Postal", New FieldDescriptor(CustomersBOFieldNames.cust_Postal, GetType(String)))
		_PropertyDescriptors.Add("cust_Country", New FieldDescriptor(CustomersBOFieldNames.cust_Country, GetType(String)))
		_PropertyDescriptors.Add("cust_Email", New FieldDescriptor(CustomersBOFieldNames.cust_Email, GetType(String)))
		_PropertyDescriptors.Add("cust_PhoneDay", New FieldDescriptor(CustomersBOFieldNames.cust_PhoneDay, GetType(String)))
		_PropertyDescriptors.Add("cust_PhoneDayType", New FieldDescriptor(CustomersBOFieldNames.cust_PhoneDayType, GetType(Integer)))
		_PropertyDescriptors.Add("cust_PhoneNight", New FieldDescriptor(CustomersBOFieldNames.cust_PhoneNight, GetType(String)))
		_PropertyDescriptors.Add("cust_PhoneNightType", New FieldDescriptor(CustomersBOFieldNames.cust_PhoneNightType, GetType(Integer)))
		_PropertyDescriptors.Add("cust_Created", New FieldDescriptor(CustomersBOFieldNames.cust_Created, GetType(DateTime)))
		_PropertyDescriptors.Add("cust_Version", New FieldDescriptor(CustomersBOFieldNames.cust_Version, GetType(Integer)))

		_AllFieldsList = New System.Collections.Generic.List(Of String)(20)
		_AllFieldsList.Add("cust_pk")
		_AllFieldsList.Add("cust_Company")
		_AllFieldsList.Add("cust_Prefix")
		_AllFieldsList.Add("cust_FirstName")
		_AllFieldsList.Add("cust_MiddleName")
		_AllFieldsList.Add("cust_LastName")
		_AllFieldsList.Add("cust_Suffix")
		_AllFieldsList.Add("cust_Address1")
		_AllFieldsList.Add("cust_Address2")
		_AllFieldsList.Add("cust_City")
		_AllFieldsList.Add("cust_State")
		_AllFieldsList.Add("cust_Postal")
		_AllFieldsList.Add("cust_Country")
		_AllFieldsList.Add("cust_Email")
		_AllFieldsList.Add("cust_PhoneDay")
		_AllFieldsList.Add("cust_PhoneDayType")
		_AllFieldsList.Add("cust_PhoneNight")
		_AllFieldsList.Add("cust_PhoneNightType")
		_AllFieldsList.Add("cust_Created")
		_AllFieldsList.Add("cust_Version")

		_FieldDbTypes = New Dictionary(Of String, System.Data.DbType)(20)
		_FieldDbTypes.Add("cust_pk", System.Data.DbType.Int32)
		_FieldDbTypes.Add("cust_Company", System.Data.DbType.[String])
		_FieldDbTypes.Add("cust_Prefix", System.Data.DbType.[String])
		_FieldDbTypes.Add("cust_FirstName", System.Data.DbType.[String])
		_FieldDbTypes.Add("cust_MiddleName", System.Data.DbType.[String])
		_FieldDbTypes.Add("cust_LastName", System.Data.DbType.[String])
		_FieldDbTypes.Add("cust_Suffix", System.Data.DbType.[String])
		_FieldDbTypes.Add("cust_Address1", System.Data.DbType.[String])
		_FieldDbTypes.Add("cust_Address2", System.Data.DbType.[String])
		_FieldDbTypes.Add("cust_City", System.Data.DbType.[String])
		_FieldDbTypes.Add("cust_State", System.Data.DbType.[String])
		_FieldDbTypes.Add("cust_Postal", System.Data.DbType.AnsiString)
		_FieldDbTypes.Add("cust_Country", System.Data.DbType.[String])
		_FieldDbTypes.Add("cust_Email", System.Data.DbType.AnsiString)
		_FieldDbTypes.Add("cust_PhoneDay", System.Data.DbType.AnsiString)
		_FieldDbTypes.Add("cust_PhoneDayType", System.Data.DbType.Int32)
		_FieldDbTypes.Add("cust_PhoneNight", System.Data.DbType.AnsiString)
		_FieldDbTypes.Add("cust_PhoneNightType", System.Data.DbType.Int32)
		_FieldDbTypes.Add("cust_Created", System.Data.DbType.DateTime)
		_FieldDbTypes.Add("cust_Version", System.Data.DbType.Int32)

		_FieldEnums = New MicroFour.StrataFrame.Business.BusinessLayerFieldEnumDictionary(21)
		_FieldEnums.Add("cust_pk", CustomersBOFieldNames.cust_pk)
		_FieldEnums.Add("cust_Company", CustomersBOFieldNames.cust_Company)
		_FieldEnums.Add("cust_Prefix", CustomersBOFieldNames.cust_Prefix)
		_FieldEnums.Add("cust_FirstName", CustomersBOFieldNames.cust_FirstName)
		_FieldEnums.Add("cust_MiddleName", CustomersBOFieldNames.cust_MiddleName)
		_FieldEnums.Add("cust_LastName", CustomersBOFieldNames.cust_LastName)
		_FieldEnums.Add("cust_Suffix", CustomersBOFieldNames.cust_Suffix)
		_FieldEnums.Add("cust_Address1", CustomersBOFieldNames.cust_Address1)
		_FieldEnums.Add("cust_Address2", CustomersBOFieldNames.cust_Address2)
		_FieldEnums.Add("cust_City", CustomersBOFieldNames.cust_City)
		_FieldEnums.Add("cust_State", CustomersBOFieldNames.cust_State)
		_FieldEnums.Add("cust_Postal", CustomersBOFieldNames.cust_Postal)
		_FieldEnums.Add("cust_Country", CustomersBOFieldNames.cust_Country)
		_FieldEnums.Add("cust_Email", CustomersBOFieldNames.cust_Email)
		_FieldEnums.Add("cust_PhoneDay", CustomersBOFieldNames.cust_PhoneDay)
		_FieldEnums.Add("cust_PhoneDayType", CustomersBOFieldNames.cust_PhoneDayType)
		_FieldEnums.Add("cust_PhoneNight", CustomersBOFieldNames.cust_PhoneNight)
		_FieldEnums.Add("cust_PhoneNightType", CustomersBOFieldNames.cust_PhoneNightType)
		_FieldEnums.Add("cust_Created", CustomersBOFieldNames.cust_Created)
		_FieldEnums.Add("cust_Version", CustomersBOFieldNames.cust_Version)
		_FieldEnums.Add("CUSTOM_FIELD", CustomersBOFieldNames.CUSTOM_FIELD)

		_FieldLengths = New Dictionary(Of String, Integer)(20)
		_FieldLengths.Add("cust_pk", 0)
		_FieldLengths.Add("cust_Company", 150)
		_FieldLengths.Add("cust_Prefix", 20)
		_FieldLengths.Add("cust_FirstName", 60)
		_FieldLengths.Add("cust_MiddleName", 60)
		_FieldLengths.Add("cust_LastName", 60)
		_FieldLengths.Add("cust_Suffix", 20)
		_FieldLengths.Add("cust_Address1", 150)
		_FieldLengths.Add("cust_Address2", 150)
		_FieldLengths.Add("cust_City", 60)
		_FieldLengths.Add("cust_State", 128)
		_FieldLengths.Add("cust_Postal", 20)
		_FieldLengths.Add("cust_Country", 120)
		_FieldLengths.Add("cust_Email", 100)
		_FieldLengths.Add("cust_PhoneDay", 20)
		_FieldLengths.Add("cust_PhoneDayType", 0)
		_FieldLengths.Add("cust_PhoneNight", 20)
		_FieldLengths.Add("cust_PhoneNightType", 0)
		_FieldLengths.Add("cust_Created", 0)
		_FieldLengths.Add("cust_Version", 0)

		_FieldNativeDbTypes = New Dictionary(Of String, Integer)(20)
		_FieldNativeDbTypes.Add("cust_pk", 8)
		_FieldNativeDbTypes.Add("cust_Company", 12)
		_FieldNativeDbTypes.Add("cust_Prefix", 12)
		_FieldNativeDbTypes.Add("cust_FirstName", 12)
		_FieldNativeDbTypes.Add("cust_MiddleName", 12)
		_FieldNativeDbTypes.Add("cust_LastName", 12)
		_FieldNativeDbTypes.Add("cust_Suffix", 12)
		_FieldNativeDbTypes.Add("cust_Address1", 12)
		_FieldNativeDbTypes.Add("cust_Address2", 12)
		_FieldNativeDbTypes.Add("cust_City", 12)
		_FieldNativeDbTypes.Add("cust_State", 12)
		_FieldNativeDbTypes.Add("cust_Postal", 22)
		_FieldNativeDbTypes.Add("cust_Country", 12)
		_FieldNativeDbTypes.Add("cust_Email", 22)
		_FieldNativeDbTypes.Add("cust_PhoneDay", 22)
		_FieldNativeDbTypes.Add("cust_PhoneDayType", 8)
		_FieldNativeDbTypes.Add("cust_PhoneNight", 22)
		_FieldNativeDbTypes.Add("cust_PhoneNightType", 8)
		_FieldNativeDbTypes.Add("cust_Created", 4)
		_FieldNativeDbTypes.Add("cust_Version", 8)

		_FieldPermissionKeys = New Dictionary(Of String, String)(20)
	End Sub

	''' <summary>
	''' Retrieves the collection of PropertyDescriptors created during
	''' class initialization.
	''' </summary>
	''' <remarks>
	''' Because the PropertyDescriptors collection is also returned
	''' for the GetProperties overload of GetProperties, Custom Properties
	''' appear along with the field names in the Properties window.
	''' </remarks>
	Protected Overrides ReadOnly Property PropertyDescriptors() As MicroFour.StrataFrame.Business.PropertyDescriptorDictionary
		Get
			Return CustomersBO._PropertyDescriptors
		End Get
	End Property
#End Region

#Region " Constructors "
	''' <summary>
	''' Creates an instance of the Business Component object
	''' </summary>
	''' <remarks>
	''' Use this constructor to build the Business Component
	''' </remarks>
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		'This call is required by the Component Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call
		AddHandlers()
	End Sub

	''' <summary>
	''' Creates an instance of the Business Component object
	''' </summary>
	''' <param name="Container">Container to hold this control on a Web or Windows form</param>
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New(ByVal Container As System.ComponentModel.IContainer)
		MyBase.New()
		Container.Add(Me)
		'This call is required by the Component Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call
		AddHandlers()
	End Sub

	''' <summary>
	''' Create an instance of a <see cref="BusinessLayer"/> derived class and allowing the data set to be serialized.
	''' </summary>
	''' <param name="info">The <see cref="System.Runtime.Serialization.SerializationInfo"/> containing serialized data.</param>
	''' <param name="context">The <see cref="System.Runtime.Serialization.StreamingContext"/> containing context information.</param>
	Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
		MyBase.New(info, context)
		'This call is required by the Component Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call
		AddHandlers()
	End Sub
#End Region

	' Here we add the event handlers to capture checking rules and setting defaults.
	Private Sub AddHandlers()
		' if we want to impose rules on any of the data columns, add code in the event handler
		' to check the values and, when a rule is broken, set the ColumnError on that column and
		' set HasErrors = True on the row
		AddHandler CheckRulesOnCurrentRow, AddressOf CustomersBO_CheckRulesOnCurrentRow

		' This event is raised when the current row is moved to a new blank row and is expected
		' to set any default values such as a Invoice Date to DateTime.Today, or the Line Total to Zero (0)
		' You may want to do this in other event handlers as a one-off (such as grabbing the 
		' Current User and UserID and assigning it to a created-by field), but Generally speaking,
		' assigning the static values should be done here in the defaults.
		AddHandler SetDefaultValues, AddressOf CustomersBO_SetDefaultValues
	End Sub

	''' <summary>
	''' A good practice is to create methods that wrap the <see cref="BusinessLayer.FillDataTable (string)"/> method.
	''' This allows the UI to simply call the method without having to know the underlying fill logic and without
	''' having to make assumptions.
	''' </summary>
	''' <remarks>Use this method to do any special work in order to retrieve the data that is associated with this
	''' business Component object</remarks>
	Public Sub FillTop100()
		FillDataTable("SELECT TOP 100 * FROM Customers")
	End Sub

	Private Sub CustomersBO_CheckRulesOnCurrentRow(ByVal e As MicroFour.StrataFrame.Business.CheckRulesEventArgs)
		' There is nothing to do here by default but to return
	End Sub

	Private Sub CustomersBO_SetDefaultValues()
	End Sub

End Class
