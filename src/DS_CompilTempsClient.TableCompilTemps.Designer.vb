Option Strict Off
Option Explicit On

Partial Public Class DS_CompilTempsClient
    Inherits Global.System.Data.DataSet
    
    Partial Public Class V_COMPILTEMPSPROJETSDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.V_COMPILTEMPSPROJETSRowDeletedEvent) Is Nothing) Then
                RaiseEvent V_COMPILTEMPSPROJETSRowDeleted(Me, New V_COMPILTEMPSPROJETSRowChangeEvent(CType(e.Row,V_COMPILTEMPSPROJETSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.V_COMPILTEMPSPROJETSRowDeletingEvent) Is Nothing) Then
                RaiseEvent V_COMPILTEMPSPROJETSRowDeleting(Me, New V_COMPILTEMPSPROJETSRowChangeEvent(CType(e.Row,V_COMPILTEMPSPROJETSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveV_COMPILTEMPSPROJETSRow(ByVal row As V_COMPILTEMPSPROJETSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DS_CompilTempsClient = New DS_CompilTempsClient()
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
            attribute2.FixedValue = "V_COMPILTEMPSPROJETSDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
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
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DEPENSESDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnDEPDATE As Global.System.Data.DataColumn
        
        Private columnDEPNOSEQ As Global.System.Data.DataColumn
        
        Private columnDEPMONTANT As Global.System.Data.DataColumn
        
        Private columnDEPNOPROJET As Global.System.Data.DataColumn
        
        Private columnDEPREFERENCE As Global.System.Data.DataColumn
        
        Private columnDEPDESCRIPTION As Global.System.Data.DataColumn
        
        Private columnDEPNOTE As Global.System.Data.DataColumn
        
        Private columnDEPNOFACTURE As Global.System.Data.DataColumn
        
        Private columnDEPAFACTURER As Global.System.Data.DataColumn
        
        Private columnDEPFACTURATIONENCOURS As Global.System.Data.DataColumn
        
        Private columnDEPNOCLIENT As Global.System.Data.DataColumn
        
        Private columnDEPVENDANT As Global.System.Data.DataColumn
        
        Private columnFACTURE As Global.System.Data.DataColumn
        
        Private columnDEPQTE As Global.System.Data.DataColumn
        
        Private columnDEPCOUTUN As Global.System.Data.DataColumn
        
        Private columnDEPVENDANTUN As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DEPENSES"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPNOSEQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPNOSEQ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPMONTANTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPMONTANT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPNOPROJETColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPNOPROJET
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPREFERENCEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPREFERENCE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPDESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPDESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPNOTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPNOTE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPNOFACTUREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPNOFACTURE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPAFACTURERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPAFACTURER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPFACTURATIONENCOURSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPFACTURATIONENCOURS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPNOCLIENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPNOCLIENT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPVENDANTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPVENDANT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FACTUREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFACTURE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPQTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPQTE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPCOUTUNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPCOUTUN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPVENDANTUNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPVENDANTUN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DEPENSESRow
            Get
                Return CType(Me.Rows(index),DEPENSESRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DEPENSESRowChanging As DEPENSESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DEPENSESRowChanged As DEPENSESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DEPENSESRowDeleting As DEPENSESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DEPENSESRowDeleted As DEPENSESRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddDEPENSESRow(ByVal row As DEPENSESRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddDEPENSESRow(ByVal DEPDATE As Date, ByVal DEPNOSEQ As Integer, ByVal DEPMONTANT As Decimal, ByVal DEPNOPROJET As Integer, ByVal DEPREFERENCE As String, ByVal DEPDESCRIPTION As String, ByVal DEPNOTE As String, ByVal DEPNOFACTURE As Integer, ByVal DEPAFACTURER As Short, ByVal DEPFACTURATIONENCOURS As Short, ByVal DEPNOCLIENT As Integer, ByVal DEPVENDANT As Decimal, ByVal FACTURE As Decimal, ByVal DEPQTE As Decimal, ByVal DEPCOUTUN As Decimal, ByVal DEPVENDANTUN As Decimal) As DEPENSESRow
            Dim rowDEPENSESRow As DEPENSESRow = CType(Me.NewRow,DEPENSESRow)
            Dim columnValuesArray() As Object = New Object() {DEPDATE, DEPNOSEQ, DEPMONTANT, DEPNOPROJET, DEPREFERENCE, DEPDESCRIPTION, DEPNOTE, DEPNOFACTURE, DEPAFACTURER, DEPFACTURATIONENCOURS, DEPNOCLIENT, DEPVENDANT, FACTURE, DEPQTE, DEPCOUTUN, DEPVENDANTUN}
            rowDEPENSESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDEPENSESRow)
            Return rowDEPENSESRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByDEPNOSEQ(ByVal DEPNOSEQ As Integer) As DEPENSESRow
            Return CType(Me.Rows.Find(New Object() {DEPNOSEQ}),DEPENSESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DEPENSESDataTable = CType(MyBase.Clone,DEPENSESDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DEPENSESDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnDEPDATE = MyBase.Columns("DEPDATE")
            Me.columnDEPNOSEQ = MyBase.Columns("DEPNOSEQ")
            Me.columnDEPMONTANT = MyBase.Columns("DEPMONTANT")
            Me.columnDEPNOPROJET = MyBase.Columns("DEPNOPROJET")
            Me.columnDEPREFERENCE = MyBase.Columns("DEPREFERENCE")
            Me.columnDEPDESCRIPTION = MyBase.Columns("DEPDESCRIPTION")
            Me.columnDEPNOTE = MyBase.Columns("DEPNOTE")
            Me.columnDEPNOFACTURE = MyBase.Columns("DEPNOFACTURE")
            Me.columnDEPAFACTURER = MyBase.Columns("DEPAFACTURER")
            Me.columnDEPFACTURATIONENCOURS = MyBase.Columns("DEPFACTURATIONENCOURS")
            Me.columnDEPNOCLIENT = MyBase.Columns("DEPNOCLIENT")
            Me.columnDEPVENDANT = MyBase.Columns("DEPVENDANT")
            Me.columnFACTURE = MyBase.Columns("FACTURE")
            Me.columnDEPQTE = MyBase.Columns("DEPQTE")
            Me.columnDEPCOUTUN = MyBase.Columns("DEPCOUTUN")
            Me.columnDEPVENDANTUN = MyBase.Columns("DEPVENDANTUN")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnDEPDATE = New Global.System.Data.DataColumn("DEPDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPDATE)
            Me.columnDEPNOSEQ = New Global.System.Data.DataColumn("DEPNOSEQ", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPNOSEQ)
            Me.columnDEPMONTANT = New Global.System.Data.DataColumn("DEPMONTANT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPMONTANT)
            Me.columnDEPNOPROJET = New Global.System.Data.DataColumn("DEPNOPROJET", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPNOPROJET)
            Me.columnDEPREFERENCE = New Global.System.Data.DataColumn("DEPREFERENCE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPREFERENCE)
            Me.columnDEPDESCRIPTION = New Global.System.Data.DataColumn("DEPDESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPDESCRIPTION)
            Me.columnDEPNOTE = New Global.System.Data.DataColumn("DEPNOTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPNOTE)
            Me.columnDEPNOFACTURE = New Global.System.Data.DataColumn("DEPNOFACTURE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPNOFACTURE)
            Me.columnDEPAFACTURER = New Global.System.Data.DataColumn("DEPAFACTURER", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPAFACTURER)
            Me.columnDEPFACTURATIONENCOURS = New Global.System.Data.DataColumn("DEPFACTURATIONENCOURS", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPFACTURATIONENCOURS)
            Me.columnDEPNOCLIENT = New Global.System.Data.DataColumn("DEPNOCLIENT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPNOCLIENT)
            Me.columnDEPVENDANT = New Global.System.Data.DataColumn("DEPVENDANT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPVENDANT)
            Me.columnFACTURE = New Global.System.Data.DataColumn("FACTURE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFACTURE)
            Me.columnDEPQTE = New Global.System.Data.DataColumn("DEPQTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPQTE)
            Me.columnDEPCOUTUN = New Global.System.Data.DataColumn("DEPCOUTUN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPCOUTUN)
            Me.columnDEPVENDANTUN = New Global.System.Data.DataColumn("DEPVENDANTUN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPVENDANTUN)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnDEPNOSEQ}, true))
            Me.columnDEPNOSEQ.AllowDBNull = false
            Me.columnDEPNOSEQ.Unique = true
            Me.columnDEPMONTANT.AllowDBNull = false
            Me.columnDEPNOPROJET.AllowDBNull = false
            Me.columnDEPREFERENCE.AllowDBNull = false
            Me.columnDEPREFERENCE.MaxLength = 50
            Me.columnDEPDESCRIPTION.AllowDBNull = false
            Me.columnDEPDESCRIPTION.MaxLength = 100
            Me.columnDEPNOTE.AllowDBNull = false
            Me.columnDEPNOTE.MaxLength = 500
            Me.columnDEPNOFACTURE.AllowDBNull = false
            Me.columnDEPAFACTURER.AllowDBNull = false
            Me.columnDEPFACTURATIONENCOURS.AllowDBNull = false
            Me.columnDEPNOCLIENT.AllowDBNull = false
            Me.columnDEPVENDANT.AllowDBNull = false
            Me.columnFACTURE.AllowDBNull = false
            Me.columnDEPQTE.AllowDBNull = false
            Me.columnDEPCOUTUN.AllowDBNull = false
            Me.columnDEPVENDANTUN.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewDEPENSESRow() As DEPENSESRow
            Return CType(Me.NewRow,DEPENSESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DEPENSESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DEPENSESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DEPENSESRowChangedEvent) Is Nothing) Then
                RaiseEvent DEPENSESRowChanged(Me, New DEPENSESRowChangeEvent(CType(e.Row,DEPENSESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DEPENSESRowChangingEvent) Is Nothing) Then
                RaiseEvent DEPENSESRowChanging(Me, New DEPENSESRowChangeEvent(CType(e.Row,DEPENSESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DEPENSESRowDeletedEvent) Is Nothing) Then
                RaiseEvent DEPENSESRowDeleted(Me, New DEPENSESRowChangeEvent(CType(e.Row,DEPENSESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DEPENSESRowDeletingEvent) Is Nothing) Then
                RaiseEvent DEPENSESRowDeleting(Me, New DEPENSESRowChangeEvent(CType(e.Row,DEPENSESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveDEPENSESRow(ByVal row As DEPENSESRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
