Option Strict Off
Option Explicit On

Partial Public Class DS_CompilTempsClient
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AJUSTEMENTSFACTURERow
        Inherits Global.System.Data.DataRow
        
        Private tableAJUSTEMENTSFACTURE As AJUSTEMENTSFACTUREDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AJNOSEQ() As Integer
            Get
                Return CType(Me(Me.tableAJUSTEMENTSFACTURE.AJNOSEQColumn),Integer)
            End Get
            Set
                Me(Me.tableAJUSTEMENTSFACTURE.AJNOSEQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AJNOFACTURE() As Integer
            Get
                Return CType(Me(Me.tableAJUSTEMENTSFACTURE.AJNOFACTUREColumn),Integer)
            End Get
            Set
                Me(Me.tableAJUSTEMENTSFACTURE.AJNOFACTUREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AJQTE() As Integer
            Get
                Return CType(Me(Me.tableAJUSTEMENTSFACTURE.AJQTEColumn),Integer)
            End Get
            Set
                Me(Me.tableAJUSTEMENTSFACTURE.AJQTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AJDESCRIPTION() As String
            Get
                Return CType(Me(Me.tableAJUSTEMENTSFACTURE.AJDESCRIPTIONColumn),String)
            End Get
            Set
                Me(Me.tableAJUSTEMENTSFACTURE.AJDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AJMONTANT() As Decimal
            Get
                Return CType(Me(Me.tableAJUSTEMENTSFACTURE.AJMONTANTColumn),Decimal)
            End Get
            Set
                Me(Me.tableAJUSTEMENTSFACTURE.AJMONTANTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AJMONTANTTOTAL() As Decimal
            Get
                Return CType(Me(Me.tableAJUSTEMENTSFACTURE.AJMONTANTTOTALColumn),Decimal)
            End Get
            Set
                Me(Me.tableAJUSTEMENTSFACTURE.AJMONTANTTOTALColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class V_PIECESPROJETSRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_PIECESPROJETS As V_PIECESPROJETSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_PIECESPROJETS = CType(Me.Table,V_PIECESPROJETSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AFFFACTURE() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.AFFFACTUREColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AFFFACTURE' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.AFFFACTUREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FADATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.FADATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FADATE' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.FADATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FANUMERO() As Long
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.FANUMEROColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FANUMERO' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.FANUMEROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MONTANTFACTURE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.MONTANTFACTUREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MONTANTFACTURE' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.MONTANTFACTUREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PROJET() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PROJETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PROJET' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PROJETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PJNOSEQ() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PJNOSEQColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PJNOSEQ' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PJNOSEQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PJNUMERO() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PJNUMEROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PJNUMERO' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PJNUMEROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TPDESCRABR() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.TPDESCRABRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TPDESCRABR' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.TPDESCRABRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PJNOPROJET() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PJNOPROJETColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PJNOPROJET' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PJNOPROJETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PJDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PJDESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PJDESCRIPTION' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PJDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PJNOCLIENT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PJNOCLIENTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PJNOCLIENT' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PJNOCLIENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CLNOM() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.CLNOMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CLNOM' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.CLNOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDATEJOUR() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.SDATEJOURColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDATEJOUR' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.SDATEJOURColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPFACTURATIONENCOURS() As Short
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPFACTURATIONENCOURSColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPFACTURATIONENCOURS' in table 'V_PIECESPROJETS' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPFACTURATIONENCOURSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPAFACTURER() As Short
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPAFACTURERColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPAFACTURER' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPAFACTURERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPNOFACTURE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPNOFACTUREColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPNOFACTURE' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPNOFACTUREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPDATELIVRAISON() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPDATELIVRAISONColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPDATELIVRAISON' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPDATELIVRAISONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPQTEPREVUE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPQTEPREVUEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPQTEPREVUE' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPQTEPREVUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPQTELIVREE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPQTELIVREEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPQTELIVREE' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPQTELIVREEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPQTERETOURNEE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPQTERETOURNEEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPQTERETOURNEE' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPQTERETOURNEEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPNOPIECES() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPNOPIECESColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPNOPIECES' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPNOPIECESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPCOUTUN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPCOUTUNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPCOUTUN' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPCOUTUNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPVENDANTUN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPVENDANTUNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPVENDANTUN' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPVENDANTUNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPREFINTERNE() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPREFINTERNEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPREFINTERNE' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPREFINTERNEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPREFCLIENT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPREFCLIENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPREFCLIENT' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPREFCLIENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPNOTE() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPNOTEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPNOTE' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPNOTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIPNOPROJET() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIPNOPROJETColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIPNOPROJET' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIPNOPROJETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PINUMERO() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PINUMEROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PINUMERO' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PINUMEROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIDESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIDESCRIPTION' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FONOM() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.FONOMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FONOM' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.FONOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PIECEAULONG() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PIECESPROJETS.PIECEAULONGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIECEAULONG' in table 'V_PIECESPROJETS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PIECESPROJETS.PIECEAULONGColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
