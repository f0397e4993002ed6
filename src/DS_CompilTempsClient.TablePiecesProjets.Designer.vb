Option Strict Off
Option Explicit On

Partial Public Class DS_CompilTempsClient
    Inherits Global.System.Data.DataSet
    
    Partial Public Class V_PIECESPROJETSDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.V_PIECESPROJETSRowChangedEvent) Is Nothing) Then
                RaiseEvent V_PIECESPROJETSRowChanged(Me, New V_PIECESPROJETSRowChangeEvent(CType(e.Row,V_PIECESPROJETSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.V_PIECESPROJETSRowChangingEvent) Is Nothing) Then
                RaiseEvent V_PIECESPROJETSRowChanging(Me, New V_PIECESPROJETSRowChangeEvent(CType(e.Row,V_PIECESPROJETSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.V_PIECESPROJETSRowDeletedEvent) Is Nothing) Then
                RaiseEvent V_PIECESPROJETSRowDeleted(Me, New V_PIECESPROJETSRowChangeEvent(CType(e.Row,V_PIECESPROJETSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.V_PIECESPROJETSRowDeletingEvent) Is Nothing) Then
                RaiseEvent V_PIECESPROJETSRowDeleting(Me, New V_PIECESPROJETSRowChangeEvent(CType(e.Row,V_PIECESPROJETSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveV_PIECESPROJETSRow(ByVal row As V_PIECESPROJETSRow)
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
            attribute2.FixedValue = "V_PIECESPROJETSDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class V_COMPILTEMPSPROJETSRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_COMPILTEMPSPROJETS As V_COMPILTEMPSPROJETSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_COMPILTEMPSPROJETS = CType(Me.Table,V_COMPILTEMPSPROJETSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MONTANTFACTURE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.MONTANTFACTUREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MONTANTFACTURE' in table 'V_COMPILTEMPSPROJETS' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.MONTANTFACTUREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EMNOQUART() As Short
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.EMNOQUARTColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EMNOQUART' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.EMNOQUARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PROJET() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.PROJETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PROJET' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.PROJETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PJNUMERO() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.PJNUMEROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PJNUMERO' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.PJNUMEROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PJNOSEQ() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.PJNOSEQColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PJNOSEQ' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.PJNOSEQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ETNOSEQ() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.ETNOSEQColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ETNOSEQ' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.ETNOSEQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NOMCOMPLET() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.NOMCOMPLETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOMCOMPLET' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.NOMCOMPLETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EMPRENOM() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.EMPRENOMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EMPRENOM' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.EMPRENOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EMNOM() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.EMNOMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EMNOM' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.EMNOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EMNOEMPL() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.EMNOEMPLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EMNOEMPL' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.EMNOEMPLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TPDESCRABR() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.TPDESCRABRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TPDESCRABR' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.TPDESCRABRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PJNOPROJET() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.PJNOPROJETColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PJNOPROJET' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.PJNOPROJETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PJDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.PJDESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PJDESCRIPTION' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.PJDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PJNOCLIENT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.PJNOCLIENTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PJNOCLIENT' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.PJNOCLIENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ETNOCODEACTIVITE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.ETNOCODEACTIVITEColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ETNOCODEACTIVITE' in table 'V_COMPILTEMPSPROJETS' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.ETNOCODEACTIVITEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ACTIVITE() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.ACTIVITEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ACTIVITE' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.ACTIVITEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CLNOM() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.CLNOMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CLNOM' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.CLNOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ETDEBUT() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.ETDEBUTColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ETDEBUT' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.ETDEBUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ETFIN() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.ETFINColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ETFIN' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.ETFINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ETDUREE() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.ETDUREEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ETDUREE' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.ETDUREEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ETDUREEDIX() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.ETDUREEDIXColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ETDUREEDIX' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.ETDUREEDIXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ETFACTEURTEMPS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.ETFACTEURTEMPSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ETFACTEURTEMPS' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.ETFACTEURTEMPSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TEMPSSIMPLE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.TEMPSSIMPLEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TEMPSSIMPLE' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.TEMPSSIMPLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TEMPSETDEMI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.TEMPSETDEMIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TEMPSETDEMI' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.TEMPSETDEMIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TEMPSDOUBLE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_COMPILTEMPSPROJETS.TEMPSDOUBLEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TEMPSDOUBLE' in table 'V_COMPILTEMPSPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_COMPILTEMPSPROJETS.TEMPSDOUBLEColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
