'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DatosImpresiones"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Public Class DatosImpresiones
	Inherits Global.System.Data.DataSet

	''' <summary>
	''' Typed handle on the "Bulto" table inside Tables. InitClass sets it, and InitVars rebinds it
	''' by name. It is Nothing whenever the collection holds no table of that name, for example
	''' after the table is removed or when a restored schema did not contain it.
	''' </summary>
	Private tableBulto As BultoDataTable

	''' <summary>
	''' Typed handle on the "Palet" table, kept under the same rules as tableBulto. The Palet
	''' property returns exactly this field, so callers must be ready for Nothing once the table has
	''' been removed.
	''' </summary>
	Private tablePalet As PaletDataTable

	''' <summary>
	''' Backing store for the overridden SchemaSerializationMode. It starts at IncludeSchema, and
	''' InitClass sets the same value again. Clone copies it across explicitly, so the mode travels
	''' with the object instead of being recomputed.
	''' </summary>
	Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Public Sub New()
		MyBase.New()
		Me.BeginInit()
		Me.InitClass()
		' One delegate serves both collections because SchemaChanged reacts the same way to a
		' removed table or a removed relation: it rebinds every typed table field.
		Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
		AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
		AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
		Me.EndInit()
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
		MyBase.New(info, context, False)
		' In the binary case the restored tables keep their typed classes, and the typed table's
		' serialization constructor already calls its own InitVars. InitVars(False) therefore only
		' rebinds tableBulto and tablePalet without rebinding columns again.
		If (Me.IsBinarySerialized(info, context) = True) Then
			Me.InitVars(False)
			Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
			AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
			AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
			' Returns early so the binary path neither reads serialization data a second time nor
			' attaches the handlers twice.
			Return
		End If
		' The schema travels as an XSD string under the key "XmlSchema". A missing key makes
		' GetValue throw here, before any table exists.
		Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
		' With IncludeSchema the schema is first read into a scratch DataSet. Each known table is
		' then wrapped in its typed class, and Merge fills in the columns. Reading straight into
		' Me would give plain DataTable objects, and the casts in InitVars would then throw.
		If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
			Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
			ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
			' A table absent from the stored schema is simply skipped, so its typed field is left
			' Nothing by InitVars.
			If (Not (ds.Tables("Bulto")) Is Nothing) Then
				' The copy constructor copies only table-level settings, not columns. The Merge
				' below adds the columns and constraints to this already typed table because the
				' table names match.
				MyBase.Tables.Add(New BultoDataTable(ds.Tables("Bulto")))
			End If
			If (Not (ds.Tables("Palet")) Is Nothing) Then
				MyBase.Tables.Add(New PaletDataTable(ds.Tables("Palet")))
			End If
			' Dataset-level settings are copied before Merge, so the merged tables inherit the
			' stored name, namespace, locale and case rules rather than the defaults.
			Me.DataSetName = ds.DataSetName
			Me.Prefix = ds.Prefix
			Me.Namespace = ds.Namespace
			Me.Locale = ds.Locale
			Me.CaseSensitive = ds.CaseSensitive
			Me.EnforceConstraints = ds.EnforceConstraints
			' Merge with preserveChanges False and MissingSchemaAction.Add copies the scratch
			' schema's columns and constraints into the typed tables. InitVars then binds the
			' column fields to the columns Merge created.
			Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
			Me.InitVars()
		Else
			' With ExcludeSchema the schema string is applied directly to this instance instead of
			' going through a scratch DataSet.
			Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
		End If
		' Row data is read only now, after a schema exists to hold it. Reversing the order would
		' leave no columns to receive the values.
		Me.GetSerializationData(info, context)
		' Handlers are attached last so the Tables.Add calls above do not trigger them.
		' SchemaChanged only acts on Remove in any case.
		Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
		AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
		AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
	 Global.System.ComponentModel.Browsable(False), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
	Public ReadOnly Property Bulto() As BultoDataTable
		Get
			Return Me.tableBulto
		End Get
	End Property

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
	 Global.System.ComponentModel.Browsable(False), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
	Public ReadOnly Property Palet() As PaletDataTable
		Get
			Return Me.tablePalet
		End Get
	End Property

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
	 Global.System.ComponentModel.BrowsableAttribute(True), _
	 Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
	Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
		Get
			Return Me._schemaSerializationMode
		End Get
		Set(ByVal value As Global.System.Data.SchemaSerializationMode)
			Me._schemaSerializationMode = value
		End Set
	End Property

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
	 Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
		Get
			Return MyBase.Tables
		End Get
	End Property

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
	 Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
		Get
			Return MyBase.Relations
		End Get
	End Property

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Protected Overrides Sub InitializeDerivedDataSet()
		Me.BeginInit()
		Me.InitClass()
		Me.EndInit()
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Public Overrides Function Clone() As Global.System.Data.DataSet
		Dim cln As DatosImpresiones = CType(MyBase.Clone, DatosImpresiones)
		cln.InitVars()
		cln.SchemaSerializationMode = Me.SchemaSerializationMode
		Return cln
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Protected Overrides Function ShouldSerializeTables() As Boolean
		Return False
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Protected Overrides Function ShouldSerializeRelations() As Boolean
		Return False
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
		If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
			' Reset empties this instance first. Without it, the Tables.Add calls below would find
			' a table already named "Bulto" or "Palet" and throw a duplicate-name error.
			Me.Reset()
			Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
			ds.ReadXml(reader)
			If (Not (ds.Tables("Bulto")) Is Nothing) Then
				MyBase.Tables.Add(New BultoDataTable(ds.Tables("Bulto")))
			End If
			If (Not (ds.Tables("Palet")) Is Nothing) Then
				MyBase.Tables.Add(New PaletDataTable(ds.Tables("Palet")))
			End If
			Me.DataSetName = ds.DataSetName
			Me.Prefix = ds.Prefix
			Me.Namespace = ds.Namespace
			Me.Locale = ds.Locale
			Me.CaseSensitive = ds.CaseSensitive
			Me.EnforceConstraints = ds.EnforceConstraints
			' Unlike the deserialization constructor, the scratch DataSet here also holds rows, so
			' this Merge copies data as well as columns into the typed tables.
			Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
			Me.InitVars()
		Else
			' Without an embedded schema, the reader is applied to this instance's existing typed
			' tables. InitVars then rebinds both fields to whatever tables the read left in the
			' collection.
			Me.ReadXml(reader)
			Me.InitVars()
		End If
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
		Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
		Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
		stream.Position = 0
		Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Friend Overloads Sub InitVars()
		Me.InitVars(True)
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Friend Overloads Sub InitVars(ByVal initTable As Boolean)
		Me.tableBulto = CType(MyBase.Tables("Bulto"), BultoDataTable)
		If (initTable = True) Then
			If (Not (Me.tableBulto) Is Nothing) Then
				Me.tableBulto.InitVars()
			End If
		End If
		Me.tablePalet = CType(MyBase.Tables("Palet"), PaletDataTable)
		If (initTable = True) Then
			If (Not (Me.tablePalet) Is Nothing) Then
				Me.tablePalet.InitVars()
			End If
		End If
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Sub InitClass()
		Me.DataSetName = "DatosImpresiones"
		Me.Prefix = ""
		Me.Namespace = "http://tempuri.org/DatosImpresiones.xsd"
		Me.EnforceConstraints = True
		Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
		Me.tableBulto = New BultoDataTable()
		MyBase.Tables.Add(Me.tableBulto)
		Me.tablePalet = New PaletDataTable()
		MyBase.Tables.Add(Me.tablePalet)
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function ShouldSerializeBulto() As Boolean
		Return False
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function ShouldSerializePalet() As Boolean
		Return False
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
		If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
			Me.InitVars()
		End If
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
		' A throwaway instance is built only so its namespace and schema can be read.
		Dim ds As DatosImpresiones = New DatosImpresiones()
		Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
		Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
		Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
		any.Namespace = ds.Namespace
		sequence.Items.Add(any)
		type.Particle = sequence
		Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
		' When the set already holds schemas for this namespace, each one is serialized and
		' compared byte by byte with the dataset's own schema, so repeated calls do not add a
		' duplicate.
		If xs.Contains(dsSchema.TargetNamespace) Then
			Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
			Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
			Try
				Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
				dsSchema.Write(s1)
				Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
				Do While schemas.MoveNext
					schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
					' The second stream is reused for every candidate, so it is truncated before
					' each write, otherwise the old bytes would remain.
					s2.SetLength(0)
					schema.Write(s2)
					' Outputs of different lengths cannot be equal, so the byte loop runs only for
					' same-size output.
					If (s1.Length = s2.Length) Then
						s1.Position = 0
						s2.Position = 0

						' Advances both streams while their bytes match and stops at the first
						' mismatch or at the end. For two equal 3-byte outputs, s1.Position
						' reaches 3, equal to its length, and the check below returns without
						' adding.
						Do While ((s1.Position <> s1.Length) _
									AndAlso (s1.ReadByte = s2.ReadByte))


						Loop
						If (s1.Position = s1.Length) Then
							Return type
						End If
					End If

				Loop
			Finally
				' Runs on every exit, including the early Return on a match, so both streams are
				' always closed.
				If (Not (s1) Is Nothing) Then
					s1.Close()
				End If
				If (Not (s2) Is Nothing) Then
					s2.Close()
				End If
			End Try
		End If
		' Reached when the namespace was absent or no candidate matched exactly; the dataset
		' schema is then added to the set.
		xs.Add(dsSchema)
		Return type
	End Function

	''' <summary>
	''' Typed handler signature shared by the four row events of the Bulto table.
	''' </summary>
	Public Delegate Sub BultoRowChangeEventHandler(ByVal sender As Object, ByVal e As BultoRowChangeEvent)

	''' <summary>
	''' Typed handler signature shared by the four row events of the Palet table.
	''' </summary>
	Public Delegate Sub PaletRowChangeEventHandler(ByVal sender As Object, ByVal e As PaletRowChangeEvent)

	'''<summary>
	'''Represents the strongly named DataTable class.
	'''</summary>
	<Global.System.Serializable(), _
	 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
	Public Class BultoDataTable
		Inherits Global.System.Data.DataTable
		Implements Global.System.Collections.IEnumerable

		''' <summary>
		''' Column handles for this table. InitClass sets them when the table is built, and InitVars
		''' rebinds them by name. BultoRow reads and writes values through them via the Column
		''' properties.
		''' </summary>
		Private columnEmpresa As Global.System.Data.DataColumn

		Private columnNExpediente As Global.System.Data.DataColumn

		Private columnNAdjudicacion As Global.System.Data.DataColumn

		Private columnNLote As Global.System.Data.DataColumn

		Private columnArticulos As Global.System.Data.DataColumn

		Private columnUnidadesBulto As Global.System.Data.DataColumn

		Private columnNBultosPalet As Global.System.Data.DataColumn

		Private columnNBultoPalet As Global.System.Data.DataColumn

		Private columnEtiqueta As Global.System.Data.DataColumn

		Private columnNPalet As Global.System.Data.DataColumn

		Private columnNBulto As Global.System.Data.DataColumn

		Private columnNumerosSerie As Global.System.Data.DataColumn

		Private columnNBultoLista As Global.System.Data.DataColumn

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub New()
			MyBase.New()
			Me.TableName = "Bulto"
			Me.BeginInit()
			Me.InitClass()
			Me.EndInit()
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Friend Sub New(ByVal table As Global.System.Data.DataTable)
			MyBase.New()
			Me.TableName = table.TableName
			If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
				Me.CaseSensitive = table.CaseSensitive
			End If
			' Locales are compared by their name strings, so two culture objects for the same
			' culture count as equal and the locale is not overridden.
			If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
				Me.Locale = table.Locale
			End If
			If (table.Namespace <> table.DataSet.Namespace) Then
				Me.Namespace = table.Namespace
			End If
			Me.Prefix = table.Prefix
			Me.MinimumCapacity = table.MinimumCapacity
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
			Me.InitVars()
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property EmpresaColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnEmpresa
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NExpedienteColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNExpediente
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NAdjudicacionColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNAdjudicacion
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NLoteColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNLote
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property ArticulosColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnArticulos
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property UnidadesBultoColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnUnidadesBulto
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NBultosPaletColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNBultosPalet
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NBultoPaletColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNBultoPalet
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property EtiquetaColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnEtiqueta
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NPaletColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNPalet
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NBultoColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNBulto
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NumerosSerieColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNumerosSerie
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NBultoListaColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNBultoLista
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.ComponentModel.Browsable(False)> _
		Public ReadOnly Property Count() As Integer
			Get
				' Counts every entry in Rows, including rows marked Deleted whose changes have not
				' yet been accepted.
				Return Me.Rows.Count
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Default ReadOnly Property Item(ByVal index As Integer) As BultoRow
			Get
				' An index outside 0 to Count-1 throws from Rows. The cast succeeds because every
				' row of this table is created by NewRowFromBuilder.
				Return CType(Me.Rows(index), BultoRow)
			End Get
		End Property

		''' <summary>
		''' Raised from OnRowChanging below, after the base DataTable event, with the row already
		''' cast to BultoRow.
		''' </summary>
		Public Event BultoRowChanging As BultoRowChangeEventHandler

		Public Event BultoRowChanged As BultoRowChangeEventHandler

		Public Event BultoRowDeleting As BultoRowChangeEventHandler

		Public Event BultoRowDeleted As BultoRowChangeEventHandler

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overloads Sub AddBultoRow(ByVal row As BultoRow)
			' The row should come from NewBultoRow on this table. DataRowCollection.Add rejects a
			' row that already belongs to a table.
			Me.Rows.Add(row)
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overloads Function AddBultoRow(ByVal Empresa As String, ByVal NExpediente As String, ByVal NAdjudicacion As String, ByVal NLote As String, ByVal Articulos As String, ByVal UnidadesBulto As String, ByVal NBultosPalet As String, ByVal NBultoPalet As String, ByVal Etiqueta As Byte(), ByVal NPalet As Integer, ByVal NBulto As Integer, ByVal NumerosSerie As String, ByVal NBultoLista As Integer) As BultoRow
			' Builds and appends a row in one call. Values are placed by position, so their order
			' must match the column order in InitClass. A Nothing for a string or byte-array
			' parameter sets that column to its default, which is DBNull because none is set; the
			' Integer parameters always store a number.
			Dim rowBultoRow As BultoRow = CType(Me.NewRow, BultoRow)
			Dim columnValuesArray() As Object = New Object() {Empresa, NExpediente, NAdjudicacion, NLote, Articulos, UnidadesBulto, NBultosPalet, NBultoPalet, Etiqueta, NPalet, NBulto, NumerosSerie, NBultoLista}
			rowBultoRow.ItemArray = columnValuesArray
			Me.Rows.Add(rowBultoRow)
			Return rowBultoRow
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
			' Lets For Each walk the table directly, yielding the same rows as the Rows
			' collection.
			Return Me.Rows.GetEnumerator
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overrides Function Clone() As Global.System.Data.DataTable
			' The base copy is created through CreateInstance, so the cast holds. InitVars then
			' binds the copy's column fields to the copy's own columns.
			Dim cln As BultoDataTable = CType(MyBase.Clone, BultoDataTable)
			cln.InitVars()
			Return cln
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
			' Used by the base class whenever it needs a fresh instance of this same type, as in
			' Clone.
			Return New BultoDataTable()
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Friend Sub InitVars()
			' Rebinds every column field by name. A name missing from Columns leaves its field
			' Nothing, and the matching BultoRow property would then fail when used.
			Me.columnEmpresa = MyBase.Columns("Empresa")
			Me.columnNExpediente = MyBase.Columns("NExpediente")
			Me.columnNAdjudicacion = MyBase.Columns("NAdjudicacion")
			Me.columnNLote = MyBase.Columns("NLote")
			Me.columnArticulos = MyBase.Columns("Articulos")
			Me.columnUnidadesBulto = MyBase.Columns("UnidadesBulto")
			Me.columnNBultosPalet = MyBase.Columns("NBultosPalet")
			Me.columnNBultoPalet = MyBase.Columns("NBultoPalet")
			Me.columnEtiqueta = MyBase.Columns("Etiqueta")
			Me.columnNPalet = MyBase.Columns("NPalet")
			Me.columnNBulto = MyBase.Columns("NBulto")
			Me.columnNumerosSerie = MyBase.Columns("NumerosSerie")
			Me.columnNBultoLista = MyBase.Columns("NBultoLista")
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Private Sub InitClass()
			' Creates the thirteen columns in this exact order, which fixes the positional order
			' AddBultoRow relies on. Text fields are strings, Etiqueta holds raw bytes, and
			' NPalet, NBulto and NBultoLista hold integers. All of them map to XML elements.
			Me.columnEmpresa = New Global.System.Data.DataColumn("Empresa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnEmpresa)
			Me.columnNExpediente = New Global.System.Data.DataColumn("NExpediente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNExpediente)
			Me.columnNAdjudicacion = New Global.System.Data.DataColumn("NAdjudicacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNAdjudicacion)
			Me.columnNLote = New Global.System.Data.DataColumn("NLote", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNLote)
			Me.columnArticulos = New Global.System.Data.DataColumn("Articulos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnArticulos)
			Me.columnUnidadesBulto = New Global.System.Data.DataColumn("UnidadesBulto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnUnidadesBulto)
			Me.columnNBultosPalet = New Global.System.Data.DataColumn("NBultosPalet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNBultosPalet)
			Me.columnNBultoPalet = New Global.System.Data.DataColumn("NBultoPalet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNBultoPalet)
			Me.columnEtiqueta = New Global.System.Data.DataColumn("Etiqueta", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnEtiqueta)
			Me.columnNPalet = New Global.System.Data.DataColumn("NPalet", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNPalet)
			Me.columnNBulto = New Global.System.Data.DataColumn("NBulto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNBulto)
			Me.columnNumerosSerie = New Global.System.Data.DataColumn("NumerosSerie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNumerosSerie)
			Me.columnNBultoLista = New Global.System.Data.DataColumn("NBultoLista", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNBultoLista)
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function NewBultoRow() As BultoRow
			' Returns a detached row with this table's columns. It is not in Rows, and raises no
			' change events, until passed to AddBultoRow.
			Return CType(Me.NewRow, BultoRow)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
			' The base calls this for every new row, so every row of this table is a BultoRow and
			' the casts in Item and in the event overrides hold.
			Return New BultoRow(builder)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Function GetRowType() As Global.System.Type
			Return GetType(BultoRow)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			' The base event runs first. The typed event is raised only when BultoRowChangedEvent,
			' the delegate field behind the BultoRowChanged event, has a handler attached.
			MyBase.OnRowChanged(e)
			If (Not (Me.BultoRowChangedEvent) Is Nothing) Then
				RaiseEvent BultoRowChanged(Me, New BultoRowChangeEvent(CType(e.Row, BultoRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			If (Not (Me.BultoRowChangingEvent) Is Nothing) Then
				RaiseEvent BultoRowChanging(Me, New BultoRowChangeEvent(CType(e.Row, BultoRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			' Same pattern for deletions. e.Action tells handlers which operation fired, and the
			' row is passed through unchanged.
			MyBase.OnRowDeleted(e)
			If (Not (Me.BultoRowDeletedEvent) Is Nothing) Then
				RaiseEvent BultoRowDeleted(Me, New BultoRowChangeEvent(CType(e.Row, BultoRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			If (Not (Me.BultoRowDeletingEvent) Is Nothing) Then
				RaiseEvent BultoRowDeleting(Me, New BultoRowChangeEvent(CType(e.Row, BultoRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub RemoveBultoRow(ByVal row As BultoRow)
			' Takes the row out of the collection at once instead of marking it Deleted, so no
			' pending change is kept for it.
			Me.Rows.Remove(row)
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
			Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
			Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
			Dim ds As DatosImpresiones = New DatosImpresiones()
			Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
			any1.Namespace = "http://www.w3.org/2001/XMLSchema"
			any1.MinOccurs = New Decimal(0)
			any1.MaxOccurs = Decimal.MaxValue
			any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
			sequence.Items.Add(any1)
			Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
			any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
			any2.MinOccurs = New Decimal(1)
			any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
			sequence.Items.Add(any2)
			Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
			attribute1.Name = "namespace"
			' The fixed value is read from a fresh DatosImpresiones, so it always matches the
			' namespace InitClass sets.
			attribute1.FixedValue = ds.Namespace
			type.Attributes.Add(attribute1)
			Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
			attribute2.Name = "tableTypeName"
			attribute2.FixedValue = "BultoDataTable"
			type.Attributes.Add(attribute2)
			type.Particle = sequence
			Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
			' Duplicate check matching the one in GetTypedDataSetSchema: serialize, compare
			' lengths, then compare bytes, returning early on an exact match.
			If xs.Contains(dsSchema.TargetNamespace) Then
				Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
				Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
				Try
					Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
					dsSchema.Write(s1)
					Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
					Do While schemas.MoveNext
						schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
						s2.SetLength(0)
						schema.Write(s2)
						If (s1.Length = s2.Length) Then
							s1.Position = 0
							s2.Position = 0

							Do While ((s1.Position <> s1.Length) _
										AndAlso (s1.ReadByte = s2.ReadByte))


							Loop
							If (s1.Position = s1.Length) Then
								Return type
							End If
						End If

					Loop
				Finally
					If (Not (s1) Is Nothing) Then
						s1.Close()
					End If
					If (Not (s2) Is Nothing) Then
						s2.Close()
					End If
				End Try
			End If
			xs.Add(dsSchema)
			Return type
		End Function
	End Class

	'''<summary>
	'''Represents the strongly named DataTable class.
	'''</summary>
	<Global.System.Serializable(), _
	 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
	Public Class PaletDataTable
		Inherits Global.System.Data.DataTable
		Implements Global.System.Collections.IEnumerable

		''' <summary>
		''' Column handles for the pallet table. InitClass sets them, and InitVars rebinds them by
		''' name. PaletRow reads and writes values through them.
		''' </summary>
		Private columnEmpresa As Global.System.Data.DataColumn

		Private columnNExpediente As Global.System.Data.DataColumn

		Private columnArticulos As Global.System.Data.DataColumn

		Private columnNBultosPalet As Global.System.Data.DataColumn

		Private columnNPalet As Global.System.Data.DataColumn

		Private columnNPalets As Global.System.Data.DataColumn

		Private columnEtiqueta1 As Global.System.Data.DataColumn

		Private columnEtiqueta2 As Global.System.Data.DataColumn

		Private columnEtiqueta3 As Global.System.Data.DataColumn

		Private columnEtiqueta4 As Global.System.Data.DataColumn

		Private columnNEtiqueta As Global.System.Data.DataColumn

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub New()
			' Creates the empty pallet table with its eleven columns. The name is set before the
			' columns are added.
			MyBase.New()
			Me.TableName = "Palet"
			Me.BeginInit()
			Me.InitClass()
			Me.EndInit()
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Friend Sub New(ByVal table As Global.System.Data.DataTable)
			MyBase.New()
			Me.TableName = table.TableName
			If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
				Me.CaseSensitive = table.CaseSensitive
			End If
			If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
				Me.Locale = table.Locale
			End If
			If (table.Namespace <> table.DataSet.Namespace) Then
				Me.Namespace = table.Namespace
			End If
			Me.Prefix = table.Prefix
			Me.MinimumCapacity = table.MinimumCapacity
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
			' The base restores the serialized columns and rows. InitVars then binds the column
			' fields to them.
			MyBase.New(info, context)
			Me.InitVars()
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property EmpresaColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnEmpresa
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NExpedienteColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNExpediente
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property ArticulosColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnArticulos
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NBultosPaletColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNBultosPalet
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NPaletColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNPalet
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NPaletsColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNPalets
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property Etiqueta1Column() As Global.System.Data.DataColumn
			Get
				Return Me.columnEtiqueta1
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property Etiqueta2Column() As Global.System.Data.DataColumn
			Get
				Return Me.columnEtiqueta2
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property Etiqueta3Column() As Global.System.Data.DataColumn
			Get
				Return Me.columnEtiqueta3
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property Etiqueta4Column() As Global.System.Data.DataColumn
			Get
				Return Me.columnEtiqueta4
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property NEtiquetaColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNEtiqueta
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.ComponentModel.Browsable(False)> _
		Public ReadOnly Property Count() As Integer
			Get
				Return Me.Rows.Count
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Default ReadOnly Property Item(ByVal index As Integer) As PaletRow
			Get
				' The cast holds because NewRowFromBuilder creates every row of this table as a
				' PaletRow. A bad index throws from Rows.
				Return CType(Me.Rows(index), PaletRow)
			End Get
		End Property

		''' <summary>
		''' Raised from OnRowChanging with the row already cast to PaletRow; the other three events
		''' follow the same pattern.
		''' </summary>
		Public Event PaletRowChanging As PaletRowChangeEventHandler

		Public Event PaletRowChanged As PaletRowChangeEventHandler

		Public Event PaletRowDeleting As PaletRowChangeEventHandler

		Public Event PaletRowDeleted As PaletRowChangeEventHandler

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overloads Sub AddPaletRow(ByVal row As PaletRow)
			' The row must not already belong to a table, which is why it should come from
			' NewPaletRow.
			Me.Rows.Add(row)
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overloads Function AddPaletRow(ByVal Empresa As String, ByVal NExpediente As String, ByVal Articulos As String, ByVal NBultosPalet As String, ByVal NPalet As Integer, ByVal NPalets As String, ByVal Etiqueta1 As Byte(), ByVal Etiqueta2 As Byte(), ByVal Etiqueta3 As Byte(), ByVal Etiqueta4 As Byte(), ByVal NEtiqueta As String) As PaletRow
			' Values go in by position: Empresa, NExpediente, Articulos, NBultosPalet, the integer
			' NPalet, the string NPalets, the four byte arrays and NEtiqueta. Another order would
			' put values in the wrong columns or fail type conversion.
			Dim rowPaletRow As PaletRow = CType(Me.NewRow, PaletRow)
			Dim columnValuesArray() As Object = New Object() {Empresa, NExpediente, Articulos, NBultosPalet, NPalet, NPalets, Etiqueta1, Etiqueta2, Etiqueta3, Etiqueta4, NEtiqueta}
			rowPaletRow.ItemArray = columnValuesArray
			Me.Rows.Add(rowPaletRow)
			Return rowPaletRow
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
			Return Me.Rows.GetEnumerator
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overrides Function Clone() As Global.System.Data.DataTable
			' The copy comes from CreateInstance, so the cast holds. InitVars binds its column
			' fields to its own columns.
			Dim cln As PaletDataTable = CType(MyBase.Clone, PaletDataTable)
			cln.InitVars()
			Return cln
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
			Return New PaletDataTable()
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Friend Sub InitVars()
			' Rebinds by name; a column missing from the collection leaves its field Nothing.
			Me.columnEmpresa = MyBase.Columns("Empresa")
			Me.columnNExpediente = MyBase.Columns("NExpediente")
			Me.columnArticulos = MyBase.Columns("Articulos")
			Me.columnNBultosPalet = MyBase.Columns("NBultosPalet")
			Me.columnNPalet = MyBase.Columns("NPalet")
			Me.columnNPalets = MyBase.Columns("NPalets")
			Me.columnEtiqueta1 = MyBase.Columns("Etiqueta1")
			Me.columnEtiqueta2 = MyBase.Columns("Etiqueta2")
			Me.columnEtiqueta3 = MyBase.Columns("Etiqueta3")
			Me.columnEtiqueta4 = MyBase.Columns("Etiqueta4")
			Me.columnNEtiqueta = MyBase.Columns("NEtiqueta")
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Private Sub InitClass()
			Me.columnEmpresa = New Global.System.Data.DataColumn("Empresa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnEmpresa)
			Me.columnNExpediente = New Global.System.Data.DataColumn("NExpediente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNExpediente)
			Me.columnArticulos = New Global.System.Data.DataColumn("Articulos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnArticulos)
			Me.columnNBultosPalet = New Global.System.Data.DataColumn("NBultosPalet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNBultosPalet)
			Me.columnNPalet = New Global.System.Data.DataColumn("NPalet", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNPalet)
			Me.columnNPalets = New Global.System.Data.DataColumn("NPalets", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNPalets)
			Me.columnEtiqueta1 = New Global.System.Data.DataColumn("Etiqueta1", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnEtiqueta1)
			Me.columnEtiqueta2 = New Global.System.Data.DataColumn("Etiqueta2", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnEtiqueta2)
			Me.columnEtiqueta3 = New Global.System.Data.DataColumn("Etiqueta3", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnEtiqueta3)
			Me.columnEtiqueta4 = New Global.System.Data.DataColumn("Etiqueta4", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnEtiqueta4)
			Me.columnNEtiqueta = New Global.System.Data.DataColumn("NEtiqueta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNEtiqueta)
			' Caption changes only the display text of Etiqueta1. Its ColumnName, which InitVars
			' looks up, stays "Etiqueta1".
			Me.columnEtiqueta1.Caption = "Etiqueta"
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function NewPaletRow() As PaletRow
			' Returns a detached row; it joins the table only through AddPaletRow.
			Return CType(Me.NewRow, PaletRow)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
			' The base calls this for every new row, making every row of the pallet table a
			' PaletRow.
			Return New PaletRow(builder)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Function GetRowType() As Global.System.Type
			Return GetType(PaletRow)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			' The base handlers run first, then the typed event is raised only if a handler is
			' attached.
			MyBase.OnRowChanged(e)
			If (Not (Me.PaletRowChangedEvent) Is Nothing) Then
				RaiseEvent PaletRowChanged(Me, New PaletRowChangeEvent(CType(e.Row, PaletRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			' Fires before the change is committed, with the same typed row the committed event
			' will later carry.
			MyBase.OnRowChanging(e)
			If (Not (Me.PaletRowChangingEvent) Is Nothing) Then
				RaiseEvent PaletRowChanging(Me, New PaletRowChangeEvent(CType(e.Row, PaletRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			If (Not (Me.PaletRowDeletedEvent) Is Nothing) Then
				RaiseEvent PaletRowDeleted(Me, New PaletRowChangeEvent(CType(e.Row, PaletRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			If (Not (Me.PaletRowDeletingEvent) Is Nothing) Then
				RaiseEvent PaletRowDeleting(Me, New PaletRowChangeEvent(CType(e.Row, PaletRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub RemovePaletRow(ByVal row As PaletRow)
			' Removes the row outright rather than marking it Deleted.
			Me.Rows.Remove(row)
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
			Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
			Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
			Dim ds As DatosImpresiones = New DatosImpresiones()
			Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
			any1.Namespace = "http://www.w3.org/2001/XMLSchema"
			any1.MinOccurs = New Decimal(0)
			any1.MaxOccurs = Decimal.MaxValue
			any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
			sequence.Items.Add(any1)
			Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
			any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
			any2.MinOccurs = New Decimal(1)
			any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
			sequence.Items.Add(any2)
			Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
			attribute1.Name = "namespace"
			attribute1.FixedValue = ds.Namespace
			type.Attributes.Add(attribute1)
			Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
			attribute2.Name = "tableTypeName"
			attribute2.FixedValue = "PaletDataTable"
			type.Attributes.Add(attribute2)
			type.Particle = sequence
			Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
			' Adds the dataset schema only when no byte-identical schema for the namespace is
			' already in the set.
			If xs.Contains(dsSchema.TargetNamespace) Then
				Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
				Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
				Try
					Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
					dsSchema.Write(s1)
					Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
					Do While schemas.MoveNext
						schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
						s2.SetLength(0)
						schema.Write(s2)
						If (s1.Length = s2.Length) Then
							s1.Position = 0
							s2.Position = 0

							Do While ((s1.Position <> s1.Length) _
										AndAlso (s1.ReadByte = s2.ReadByte))


							Loop
							If (s1.Position = s1.Length) Then
								Return type
							End If
						End If

					Loop
				Finally
					If (Not (s1) Is Nothing) Then
						s1.Close()
					End If
					If (Not (s2) Is Nothing) Then
						s2.Close()
					End If
				End Try
			End If
			xs.Add(dsSchema)
			Return type
		End Function
	End Class

	'''<summary>
	'''Represents strongly named DataRow class.
	'''</summary>
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
	Public Class BultoRow
		Inherits Global.System.Data.DataRow

		''' <summary>
		''' Typed handle on the owning table. It is set once in the constructor, since a row's table
		''' does not change after creation.
		''' </summary>
		Private tableBulto As BultoDataTable

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
			MyBase.New(rb)
			' Me.Table is set by the row builder, so this cast holds for rows created by
			' BultoDataTable.NewRowFromBuilder.
			Me.tableBulto = CType(Me.Table, BultoDataTable)
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Empresa() As String
			Get
				' A DBNull value cannot convert to String. The InvalidCastException is wrapped in
				' a StrongTypingException naming the column, so call IsEmpresaNull first when the
				' value may be empty.
				Try
					Return CType(Me(Me.tableBulto.EmpresaColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Empresa' de la tabla 'Bulto' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tableBulto.EmpresaColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NExpediente() As String
			Get
				' Same DBNull rule as Empresa, so check with IsNExpedienteNull before reading a
				' value that may be empty.
				Try
					Return CType(Me(Me.tableBulto.NExpedienteColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NExpediente' de la tabla 'Bulto' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tableBulto.NExpedienteColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NAdjudicacion() As String
			Get
				Try
					Return CType(Me(Me.tableBulto.NAdjudicacionColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NAdjudicacion' de la tabla 'Bulto' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tableBulto.NAdjudicacionColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NLote() As String
			Get
				Try
					Return CType(Me(Me.tableBulto.NLoteColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NLote' de la tabla 'Bulto' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tableBulto.NLoteColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Articulos() As String
			Get
				Try
					Return CType(Me(Me.tableBulto.ArticulosColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Articulos' de la tabla 'Bulto' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tableBulto.ArticulosColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property UnidadesBulto() As String
			Get
				Try
					Return CType(Me(Me.tableBulto.UnidadesBultoColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UnidadesBulto' de la tabla 'Bulto' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tableBulto.UnidadesBultoColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NBultosPalet() As String
			Get
				' Although the name suggests a count, this column holds a string. Any parsing into
				' a number is left to the caller.
				Try
					Return CType(Me(Me.tableBulto.NBultosPaletColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NBultosPalet' de la tabla 'Bulto' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tableBulto.NBultosPaletColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NBultoPalet() As String
			Get
				Try
					Return CType(Me(Me.tableBulto.NBultoPaletColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NBultoPalet' de la tabla 'Bulto' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tableBulto.NBultoPaletColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Etiqueta() As Byte()
			Get
				' Returns the stored byte array, and throws the wrapped exception when the column
				' holds DBNull.
				Try
					Return CType(Me(Me.tableBulto.EtiquetaColumn), Byte())
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Etiqueta' de la tabla 'Bulto' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As Byte())
				Me(Me.tableBulto.EtiquetaColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NPalet() As Integer
			Get
				' An Integer cannot hold DBNull, so an empty column throws here instead of reading
				' as 0. Use IsNPaletNull to tell empty from zero.
				Try
					Return CType(Me(Me.tableBulto.NPaletColumn), Integer)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NPalet' de la tabla 'Bulto' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As Integer)
				Me(Me.tableBulto.NPaletColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NBulto() As Integer
			Get
				Try
					Return CType(Me(Me.tableBulto.NBultoColumn), Integer)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NBulto' de la tabla 'Bulto' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As Integer)
				Me(Me.tableBulto.NBultoColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NumerosSerie() As String
			Get
				Try
					Return CType(Me(Me.tableBulto.NumerosSerieColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NumerosSerie' de la tabla 'Bulto' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tableBulto.NumerosSerieColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NBultoLista() As Integer
			Get
				' Same empty-versus-zero rule as NPalet; SetNBultoListaNull is the only way to
				' store no value.
				Try
					Return CType(Me(Me.tableBulto.NBultoListaColumn), Integer)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NBultoLista' de la tabla 'Bulto' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As Integer)
				Me(Me.tableBulto.NBultoListaColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsEmpresaNull() As Boolean
			' True only for DBNull; an empty string counts as a value.
			Return Me.IsNull(Me.tableBulto.EmpresaColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetEmpresaNull()
			' Stores DBNull, after which the Empresa getter throws until a value is set again.
			Me(Me.tableBulto.EmpresaColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNExpedienteNull() As Boolean
			Return Me.IsNull(Me.tableBulto.NExpedienteColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNExpedienteNull()
			Me(Me.tableBulto.NExpedienteColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNAdjudicacionNull() As Boolean
			Return Me.IsNull(Me.tableBulto.NAdjudicacionColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNAdjudicacionNull()
			Me(Me.tableBulto.NAdjudicacionColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNLoteNull() As Boolean
			Return Me.IsNull(Me.tableBulto.NLoteColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNLoteNull()
			Me(Me.tableBulto.NLoteColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsArticulosNull() As Boolean
			Return Me.IsNull(Me.tableBulto.ArticulosColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetArticulosNull()
			Me(Me.tableBulto.ArticulosColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsUnidadesBultoNull() As Boolean
			Return Me.IsNull(Me.tableBulto.UnidadesBultoColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetUnidadesBultoNull()
			Me(Me.tableBulto.UnidadesBultoColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNBultosPaletNull() As Boolean
			Return Me.IsNull(Me.tableBulto.NBultosPaletColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNBultosPaletNull()
			Me(Me.tableBulto.NBultosPaletColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNBultoPaletNull() As Boolean
			Return Me.IsNull(Me.tableBulto.NBultoPaletColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNBultoPaletNull()
			Me(Me.tableBulto.NBultoPaletColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsEtiquetaNull() As Boolean
			Return Me.IsNull(Me.tableBulto.EtiquetaColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetEtiquetaNull()
			Me(Me.tableBulto.EtiquetaColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNPaletNull() As Boolean
			' Needed before reading NPalet, whose Integer getter cannot represent an empty column.
			Return Me.IsNull(Me.tableBulto.NPaletColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNPaletNull()
			Me(Me.tableBulto.NPaletColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNBultoNull() As Boolean
			Return Me.IsNull(Me.tableBulto.NBultoColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNBultoNull()
			Me(Me.tableBulto.NBultoColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNumerosSerieNull() As Boolean
			Return Me.IsNull(Me.tableBulto.NumerosSerieColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNumerosSerieNull()
			Me(Me.tableBulto.NumerosSerieColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNBultoListaNull() As Boolean
			Return Me.IsNull(Me.tableBulto.NBultoListaColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNBultoListaNull()
			Me(Me.tableBulto.NBultoListaColumn) = Global.System.Convert.DBNull
		End Sub
	End Class

	'''<summary>
	'''Represents strongly named DataRow class.
	'''</summary>
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
	Public Class PaletRow
		Inherits Global.System.Data.DataRow

		''' <summary>
		''' Typed handle on the owning pallet table, cached once at construction.
		''' </summary>
		Private tablePalet As PaletDataTable

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
			MyBase.New(rb)
			' The cast holds for rows created by PaletDataTable.NewRowFromBuilder.
			Me.tablePalet = CType(Me.Table, PaletDataTable)
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Empresa() As String
			Get
				' DBNull in the column raises a StrongTypingException wrapping the
				' InvalidCastException; IsEmpresaNull avoids it.
				Try
					Return CType(Me(Me.tablePalet.EmpresaColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Empresa' de la tabla 'Palet' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tablePalet.EmpresaColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NExpediente() As String
			Get
				Try
					Return CType(Me(Me.tablePalet.NExpedienteColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NExpediente' de la tabla 'Palet' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tablePalet.NExpedienteColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Articulos() As String
			Get
				Try
					Return CType(Me(Me.tablePalet.ArticulosColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Articulos' de la tabla 'Palet' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tablePalet.ArticulosColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NBultosPalet() As String
			Get
				Try
					Return CType(Me(Me.tablePalet.NBultosPaletColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NBultosPalet' de la tabla 'Palet' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tablePalet.NBultosPaletColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NPalet() As Integer
			Get
				' The only Integer column of the pallet table. An empty value throws rather than
				' reading as 0.
				Try
					Return CType(Me(Me.tablePalet.NPaletColumn), Integer)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NPalet' de la tabla 'Palet' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As Integer)
				Me(Me.tablePalet.NPaletColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NPalets() As String
			Get
				' Stored as a string, unlike NPalet, so it reads back exactly as written.
				Try
					Return CType(Me(Me.tablePalet.NPaletsColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NPalets' de la tabla 'Palet' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tablePalet.NPaletsColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Etiqueta1() As Byte()
			Get
				' Returns the stored bytes for the first pallet label column; an empty column
				' throws.
				Try
					Return CType(Me(Me.tablePalet.Etiqueta1Column), Byte())
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Etiqueta1' de la tabla 'Palet' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As Byte())
				Me(Me.tablePalet.Etiqueta1Column) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Etiqueta2() As Byte()
			Get
				Try
					Return CType(Me(Me.tablePalet.Etiqueta2Column), Byte())
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Etiqueta2' de la tabla 'Palet' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As Byte())
				Me(Me.tablePalet.Etiqueta2Column) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Etiqueta3() As Byte()
			Get
				Try
					Return CType(Me(Me.tablePalet.Etiqueta3Column), Byte())
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Etiqueta3' de la tabla 'Palet' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As Byte())
				Me(Me.tablePalet.Etiqueta3Column) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Etiqueta4() As Byte()
			Get
				Try
					Return CType(Me(Me.tablePalet.Etiqueta4Column), Byte())
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Etiqueta4' de la tabla 'Palet' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As Byte())
				Me(Me.tablePalet.Etiqueta4Column) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property NEtiqueta() As String
			Get
				' String column; DBNull throws here just as for the other columns.
				Try
					Return CType(Me(Me.tablePalet.NEtiquetaColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NEtiqueta' de la tabla 'Palet' es DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tablePalet.NEtiquetaColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsEmpresaNull() As Boolean
			Return Me.IsNull(Me.tablePalet.EmpresaColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetEmpresaNull()
			Me(Me.tablePalet.EmpresaColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNExpedienteNull() As Boolean
			Return Me.IsNull(Me.tablePalet.NExpedienteColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNExpedienteNull()
			Me(Me.tablePalet.NExpedienteColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsArticulosNull() As Boolean
			Return Me.IsNull(Me.tablePalet.ArticulosColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetArticulosNull()
			Me(Me.tablePalet.ArticulosColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNBultosPaletNull() As Boolean
			Return Me.IsNull(Me.tablePalet.NBultosPaletColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNBultosPaletNull()
			Me(Me.tablePalet.NBultosPaletColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNPaletNull() As Boolean
			' Check this before reading NPalet, because an empty Integer column cannot be read.
			Return Me.IsNull(Me.tablePalet.NPaletColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNPaletNull()
			Me(Me.tablePalet.NPaletColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNPaletsNull() As Boolean
			Return Me.IsNull(Me.tablePalet.NPaletsColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNPaletsNull()
			Me(Me.tablePalet.NPaletsColumn) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsEtiqueta1Null() As Boolean
			' True only when the column holds DBNull, not when it holds an empty byte array.
			Return Me.IsNull(Me.tablePalet.Etiqueta1Column)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetEtiqueta1Null()
			Me(Me.tablePalet.Etiqueta1Column) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsEtiqueta2Null() As Boolean
			Return Me.IsNull(Me.tablePalet.Etiqueta2Column)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetEtiqueta2Null()
			Me(Me.tablePalet.Etiqueta2Column) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsEtiqueta3Null() As Boolean
			Return Me.IsNull(Me.tablePalet.Etiqueta3Column)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetEtiqueta3Null()
			Me(Me.tablePalet.Etiqueta3Column) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsEtiqueta4Null() As Boolean
			Return Me.IsNull(Me.tablePalet.Etiqueta4Column)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetEtiqueta4Null()
			Me(Me.tablePalet.Etiqueta4Column) = Global.System.Convert.DBNull
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsNEtiquetaNull() As Boolean
			Return Me.IsNull(Me.tablePalet.NEtiquetaColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetNEtiquetaNull()
			' Stores DBNull; the NEtiqueta getter then throws until a value is set.
			Me(Me.tablePalet.NEtiquetaColumn) = Global.System.Convert.DBNull
		End Sub
	End Class

	'''<summary>
	'''Row event argument class
	'''</summary>
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
	Public Class BultoRowChangeEvent
		Inherits Global.System.EventArgs

		''' <summary>
		''' The row the event concerns. It is the same object that is in the table, not a snapshot.
		''' </summary>
		Private eventRow As BultoRow

		''' <summary>
		''' The operation reported by the base event, passed through from e.Action.
		''' </summary>
		Private eventAction As Global.System.Data.DataRowAction

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub New(ByVal row As BultoRow, ByVal action As Global.System.Data.DataRowAction)
			MyBase.New()
			Me.eventRow = row
			Me.eventAction = action
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property Row() As BultoRow
			Get
				Return Me.eventRow
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property Action() As Global.System.Data.DataRowAction
			Get
				' Tells handlers which operation fired, for example Add when AddBultoRow appends a
				' row.
				Return Me.eventAction
			End Get
		End Property
	End Class

	'''<summary>
	'''Row event argument class
	'''</summary>
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
	Public Class PaletRowChangeEvent
		Inherits Global.System.EventArgs

		''' <summary>
		''' The pallet row the event concerns, the same object held by the table.
		''' </summary>
		Private eventRow As PaletRow

		''' <summary>
		''' Operation copied from the base event arguments.
		''' </summary>
		Private eventAction As Global.System.Data.DataRowAction

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub New(ByVal row As PaletRow, ByVal action As Global.System.Data.DataRowAction)
			MyBase.New()
			Me.eventRow = row
			Me.eventAction = action
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property Row() As PaletRow
			Get
				Return Me.eventRow
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property Action() As Global.System.Data.DataRowAction
			Get
				' Lets one handler tell additions, changes and deletions of pallet rows apart.
				Return Me.eventAction
			End Get
		End Property
	End Class
End Class
