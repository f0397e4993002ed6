Option Strict Off
Option Explicit On

Partial Public Class DS_CompilTempsClient
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DEPENSESDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DS_CompilTempsClient = New DS_CompilTempsClient
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "DEPENSESDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Partial Public Class V_DEPENSESDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnAFFFACTURE As Global.System.Data.DataColumn
        
        Private columnFADATE As Global.System.Data.DataColumn
        
        Private columnFANUMERO As Global.System.Data.DataColumn
        
        Private columnMONTANTFACTURE As Global.System.Data.DataColumn
        
        Private columnPROJET As Global.System.Data.DataColumn
        
        Private columnPJNOSEQ As Global.System.Data.DataColumn
        
        Private columnPJNUMERO As Global.System.Data.DataColumn
        
        Private columnTPDESCRABR As Global.System.Data.DataColumn
        
        Private columnPJNOPROJET As Global.System.Data.DataColumn
        
        Private columnPJDESCRIPTION As Global.System.Data.DataColumn
        
        Private columnPJNOCLIENT As Global.System.Data.DataColumn
        
        Private columnCLNOM As Global.System.Data.DataColumn
        
        Private columnSDATEJOUR As Global.System.Data.DataColumn
        
        Private columnDEPREFERENCE As Global.System.Data.DataColumn
        
        Private columnDEPNOFACTURE As Global.System.Data.DataColumn
        
        Private columnDEPVENDANT As Global.System.Data.DataColumn
        
        Private columnDEPDESCRIPTION As Global.System.Data.DataColumn
        
        Private columnDEPMONTANT As Global.System.Data.DataColumn
        
        Private columnDEPDATE As Global.System.Data.DataColumn
        
        Private columnDEPQTE As Global.System.Data.DataColumn
        
        Private columnDEPCOUTUN As Global.System.Data.DataColumn
        
        Private columnDEPVENDANTUN As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "V_DEPENSES"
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
        Public ReadOnly Property AFFFACTUREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAFFFACTURE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FADATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFADATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FANUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFANUMERO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MONTANTFACTUREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTANTFACTURE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PROJETColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROJET
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PJNOSEQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPJNOSEQ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PJNUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPJNUMERO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TPDESCRABRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTPDESCRABR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PJNOPROJETColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPJNOPROJET
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PJDESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPJDESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PJNOCLIENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPJNOCLIENT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CLNOMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLNOM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDATEJOURColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDATEJOUR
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
        Public ReadOnly Property DEPNOFACTUREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPNOFACTURE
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
        Public ReadOnly Property DEPDESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPDESCRIPTION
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
        Public ReadOnly Property DEPDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPDATE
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As V_DEPENSESRow
            Get
                Return CType(Me.Rows(index),V_DEPENSESRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_DEPENSESRowChanging As V_DEPENSESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_DEPENSESRowChanged As V_DEPENSESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_DEPENSESRowDeleting As V_DEPENSESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_DEPENSESRowDeleted As V_DEPENSESRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddV_DEPENSESRow(ByVal row As V_DEPENSESRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddV_DEPENSESRow( _
                    ByVal AFFFACTURE As String,  _
                    ByVal FADATE As Date,  _
                    ByVal FANUMERO As Long,  _
                    ByVal MONTANTFACTURE As Decimal,  _
                    ByVal PROJET As String,  _
                    ByVal PJNOSEQ As Integer,  _
                    ByVal PJNUMERO As String,  _
                    ByVal TPDESCRABR As String,  _
                    ByVal PJNOPROJET As Integer,  _
                    ByVal PJDESCRIPTION As String,  _
                    ByVal PJNOCLIENT As Integer,  _
                    ByVal CLNOM As String,  _
                    ByVal SDATEJOUR As String,  _
                    ByVal DEPREFERENCE As String,  _
                    ByVal DEPNOFACTURE As Integer,  _
                    ByVal DEPVENDANT As Decimal,  _
                    ByVal DEPDESCRIPTION As String,  _
                    ByVal DEPMONTANT As Decimal,  _
                    ByVal DEPDATE As Date,  _
                    ByVal DEPQTE As Decimal,  _
                    ByVal DEPCOUTUN As Decimal,  _
                    ByVal DEPVENDANTUN As Decimal) As V_DEPENSESRow
            Dim rowV_DEPENSESRow As V_DEPENSESRow = CType(Me.NewRow,V_DEPENSESRow)
            Dim columnValuesArray() As Object = New Object() {AFFFACTURE, FADATE, FANUMERO, MONTANTFACTURE, PROJET, PJNOSEQ, PJNUMERO, TPDESCRABR, PJNOPROJET, PJDESCRIPTION, PJNOCLIENT, CLNOM, SDATEJOUR, DEPREFERENCE, DEPNOFACTURE, DEPVENDANT, DEPDESCRIPTION, DEPMONTANT, DEPDATE, DEPQTE, DEPCOUTUN, DEPVENDANTUN}
            rowV_DEPENSESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowV_DEPENSESRow)
            Return rowV_DEPENSESRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_DEPENSESDataTable = CType(MyBase.Clone,V_DEPENSESDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_DEPENSESDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnAFFFACTURE = MyBase.Columns("AFFFACTURE")
            Me.columnFADATE = MyBase.Columns("FADATE")
            Me.columnFANUMERO = MyBase.Columns("FANUMERO")
            Me.columnMONTANTFACTURE = MyBase.Columns("MONTANTFACTURE")
            Me.columnPROJET = MyBase.Columns("PROJET")
            Me.columnPJNOSEQ = MyBase.Columns("PJNOSEQ")
            Me.columnPJNUMERO = MyBase.Columns("PJNUMERO")
            Me.columnTPDESCRABR = MyBase.Columns("TPDESCRABR")
            Me.columnPJNOPROJET = MyBase.Columns("PJNOPROJET")
            Me.columnPJDESCRIPTION = MyBase.Columns("PJDESCRIPTION")
            Me.columnPJNOCLIENT = MyBase.Columns("PJNOCLIENT")
            Me.columnCLNOM = MyBase.Columns("CLNOM")
            Me.columnSDATEJOUR = MyBase.Columns("SDATEJOUR")
            Me.columnDEPREFERENCE = MyBase.Columns("DEPREFERENCE")
            Me.columnDEPNOFACTURE = MyBase.Columns("DEPNOFACTURE")
            Me.columnDEPVENDANT = MyBase.Columns("DEPVENDANT")
            Me.columnDEPDESCRIPTION = MyBase.Columns("DEPDESCRIPTION")
            Me.columnDEPMONTANT = MyBase.Columns("DEPMONTANT")
            Me.columnDEPDATE = MyBase.Columns("DEPDATE")
            Me.columnDEPQTE = MyBase.Columns("DEPQTE")
            Me.columnDEPCOUTUN = MyBase.Columns("DEPCOUTUN")
            Me.columnDEPVENDANTUN = MyBase.Columns("DEPVENDANTUN")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnAFFFACTURE = New Global.System.Data.DataColumn("AFFFACTURE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAFFFACTURE)
            Me.columnFADATE = New Global.System.Data.DataColumn("FADATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFADATE)
            Me.columnFANUMERO = New Global.System.Data.DataColumn("FANUMERO", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFANUMERO)
            Me.columnMONTANTFACTURE = New Global.System.Data.DataColumn("MONTANTFACTURE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTANTFACTURE)
            Me.columnPROJET = New Global.System.Data.DataColumn("PROJET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPROJET)
            Me.columnPJNOSEQ = New Global.System.Data.DataColumn("PJNOSEQ", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPJNOSEQ)
            Me.columnPJNUMERO = New Global.System.Data.DataColumn("PJNUMERO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPJNUMERO)
            Me.columnTPDESCRABR = New Global.System.Data.DataColumn("TPDESCRABR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTPDESCRABR)
            Me.columnPJNOPROJET = New Global.System.Data.DataColumn("PJNOPROJET", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPJNOPROJET)
            Me.columnPJDESCRIPTION = New Global.System.Data.DataColumn("PJDESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPJDESCRIPTION)
            Me.columnPJNOCLIENT = New Global.System.Data.DataColumn("PJNOCLIENT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPJNOCLIENT)
            Me.columnCLNOM = New Global.System.Data.DataColumn("CLNOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLNOM)
            Me.columnSDATEJOUR = New Global.System.Data.DataColumn("SDATEJOUR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDATEJOUR)
            Me.columnDEPREFERENCE = New Global.System.Data.DataColumn("DEPREFERENCE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPREFERENCE)
            Me.columnDEPNOFACTURE = New Global.System.Data.DataColumn("DEPNOFACTURE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPNOFACTURE)
            Me.columnDEPVENDANT = New Global.System.Data.DataColumn("DEPVENDANT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPVENDANT)
            Me.columnDEPDESCRIPTION = New Global.System.Data.DataColumn("DEPDESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPDESCRIPTION)
            Me.columnDEPMONTANT = New Global.System.Data.DataColumn("DEPMONTANT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPMONTANT)
            Me.columnDEPDATE = New Global.System.Data.DataColumn("DEPDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPDATE)
            Me.columnDEPQTE = New Global.System.Data.DataColumn("DEPQTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPQTE)
            Me.columnDEPCOUTUN = New Global.System.Data.DataColumn("DEPCOUTUN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPCOUTUN)
            Me.columnDEPVENDANTUN = New Global.System.Data.DataColumn("DEPVENDANTUN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPVENDANTUN)
            Me.columnAFFFACTURE.MaxLength = 54
            Me.columnPROJET.MaxLength = 18
            Me.columnPJNUMERO.MaxLength = 50
            Me.columnTPDESCRABR.MaxLength = 2
            Me.columnPJDESCRIPTION.MaxLength = 250
            Me.columnCLNOM.MaxLength = 50
            Me.columnSDATEJOUR.MaxLength = 25
            Me.columnDEPREFERENCE.MaxLength = 50
            Me.columnDEPDESCRIPTION.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewV_DEPENSESRow() As V_DEPENSESRow
            Return CType(Me.NewRow,V_DEPENSESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_DEPENSESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_DEPENSESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.V_DEPENSESRowChangedEvent) Is Nothing) Then
                RaiseEvent V_DEPENSESRowChanged(Me, New V_DEPENSESRowChangeEvent(CType(e.Row,V_DEPENSESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.V_DEPENSESRowChangingEvent) Is Nothing) Then
                RaiseEvent V_DEPENSESRowChanging(Me, New V_DEPENSESRowChangeEvent(CType(e.Row,V_DEPENSESRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.V_DEPENSESRowDeletedEvent) Is Nothing) Then
                RaiseEvent V_DEPENSESRowDeleted(Me, New V_DEPENSESRowChangeEvent(CType(e.Row,V_DEPENSESRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
