Option Strict Off
Option Explicit On

Partial Public Class DS_CompilTempsClient
    Inherits Global.System.Data.DataSet
    
    Partial Public Class V_COMPILTEMPSPROJETSDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ETFACTEURTEMPSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnETFACTEURTEMPS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TEMPSSIMPLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEMPSSIMPLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TEMPSETDEMIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEMPSETDEMI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TEMPSDOUBLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEMPSDOUBLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TEMPSTRIPLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEMPSTRIPLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TEMPSAVECFACTEURColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEMPSAVECFACTEUR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ETCOUTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnETCOUT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ETCOUTSPECIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnETCOUTSPECIAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ETINDARCHIVESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnETINDARCHIVES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ETNOEMPLOYESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnETNOEMPLOYES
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
        Public ReadOnly Property ETREFERENCEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnETREFERENCE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ETNOFACTUREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnETNOFACTURE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ETVENDANTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnETVENDANT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HEUREFINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHEUREFIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HEUREDEBUTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHEUREDEBUT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TAUXHORAIREFACTURATIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAUXHORAIREFACTURATION
            End Get
        End Property
        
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
        Public ReadOnly Property DESCRPROJETACTIVITEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRPROJETACTIVITE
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As V_COMPILTEMPSPROJETSRow
            Get
                Return CType(Me.Rows(index),V_COMPILTEMPSPROJETSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_COMPILTEMPSPROJETSRowChanging As V_COMPILTEMPSPROJETSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_COMPILTEMPSPROJETSRowChanged As V_COMPILTEMPSPROJETSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_COMPILTEMPSPROJETSRowDeleting As V_COMPILTEMPSPROJETSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_COMPILTEMPSPROJETSRowDeleted As V_COMPILTEMPSPROJETSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddV_COMPILTEMPSPROJETSRow(ByVal row As V_COMPILTEMPSPROJETSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddV_COMPILTEMPSPROJETSRow( _
                    ByVal MONTANTFACTURE As Decimal,  _
                    ByVal EMNOQUART As Short,  _
                    ByVal PROJET As String,  _
                    ByVal PJNUMERO As String,  _
                    ByVal PJNOSEQ As Integer,  _
                    ByVal ETNOSEQ As Integer,  _
                    ByVal NOMCOMPLET As String,  _
                    ByVal EMPRENOM As String,  _
                    ByVal EMNOM As String,  _
                    ByVal EMNOEMPL As String,  _
                    ByVal TPDESCRABR As String,  _
                    ByVal PJNOPROJET As Integer,  _
                    ByVal PJDESCRIPTION As String,  _
                    ByVal PJNOCLIENT As Integer,  _
                    ByVal ETNOCODEACTIVITE As Integer,  _
                    ByVal ACTIVITE As String,  _
                    ByVal CLNOM As String,  _
                    ByVal ETDEBUT As Date,  _
                    ByVal ETFIN As Date,  _
                    ByVal ETDUREE As String,  _
                    ByVal ETDUREEDIX As Decimal,  _
                    ByVal ETFACTEURTEMPS As Decimal,  _
                    ByVal TEMPSSIMPLE As Decimal,  _
                    ByVal TEMPSETDEMI As Decimal,  _
                    ByVal TEMPSDOUBLE As Decimal,  _
                    ByVal TEMPSTRIPLE As Decimal,  _
                    ByVal TEMPSAVECFACTEUR As Decimal,  _
                    ByVal ETCOUT As Decimal,  _
                    ByVal ETCOUTSPECIAL As Decimal,  _
                    ByVal ETINDARCHIVES As Short,  _
                    ByVal ETNOEMPLOYES As Integer,  _
                    ByVal SDATEJOUR As String,  _
                    ByVal ETREFERENCE As String,  _
                    ByVal ETNOFACTURE As Integer,  _
                    ByVal ETVENDANT As Decimal,  _
                    ByVal HEUREFIN As String,  _
                    ByVal HEUREDEBUT As String,  _
                    ByVal TAUXHORAIREFACTURATION As Decimal,  _
                    ByVal AFFFACTURE As String,  _
                    ByVal FADATE As Date,  _
                    ByVal FANUMERO As Long,  _
                    ByVal DESCRPROJETACTIVITE As String) As V_COMPILTEMPSPROJETSRow
            Dim rowV_COMPILTEMPSPROJETSRow As V_COMPILTEMPSPROJETSRow = CType(Me.NewRow,V_COMPILTEMPSPROJETSRow)
            Dim columnValuesArray() As Object = New Object() {MONTANTFACTURE, EMNOQUART, PROJET, PJNUMERO, PJNOSEQ, ETNOSEQ, NOMCOMPLET, EMPRENOM, EMNOM, EMNOEMPL, TPDESCRABR, PJNOPROJET, PJDESCRIPTION, PJNOCLIENT, ETNOCODEACTIVITE, ACTIVITE, CLNOM, ETDEBUT, ETFIN, ETDUREE, ETDUREEDIX, ETFACTEURTEMPS, TEMPSSIMPLE, TEMPSETDEMI, TEMPSDOUBLE, TEMPSTRIPLE, TEMPSAVECFACTEUR, ETCOUT, ETCOUTSPECIAL, ETINDARCHIVES, ETNOEMPLOYES, SDATEJOUR, ETREFERENCE, ETNOFACTURE, ETVENDANT, HEUREFIN, HEUREDEBUT, TAUXHORAIREFACTURATION, AFFFACTURE, FADATE, FANUMERO, DESCRPROJETACTIVITE}
            rowV_COMPILTEMPSPROJETSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowV_COMPILTEMPSPROJETSRow)
            Return rowV_COMPILTEMPSPROJETSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_COMPILTEMPSPROJETSDataTable = CType(MyBase.Clone,V_COMPILTEMPSPROJETSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_COMPILTEMPSPROJETSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnMONTANTFACTURE = MyBase.Columns("MONTANTFACTURE")
            Me.columnEMNOQUART = MyBase.Columns("EMNOQUART")
            Me.columnPROJET = MyBase.Columns("PROJET")
            Me.columnPJNUMERO = MyBase.Columns("PJNUMERO")
            Me.columnPJNOSEQ = MyBase.Columns("PJNOSEQ")
            Me.columnETNOSEQ = MyBase.Columns("ETNOSEQ")
            Me.columnNOMCOMPLET = MyBase.Columns("NOMCOMPLET")
            Me.columnEMPRENOM = MyBase.Columns("EMPRENOM")
            Me.columnEMNOM = MyBase.Columns("EMNOM")
            Me.columnEMNOEMPL = MyBase.Columns("EMNOEMPL")
            Me.columnTPDESCRABR = MyBase.Columns("TPDESCRABR")
            Me.columnPJNOPROJET = MyBase.Columns("PJNOPROJET")
            Me.columnPJDESCRIPTION = MyBase.Columns("PJDESCRIPTION")
            Me.columnPJNOCLIENT = MyBase.Columns("PJNOCLIENT")
            Me.columnETNOCODEACTIVITE = MyBase.Columns("ETNOCODEACTIVITE")
            Me.columnACTIVITE = MyBase.Columns("ACTIVITE")
            Me.columnCLNOM = MyBase.Columns("CLNOM")
            Me.columnETDEBUT = MyBase.Columns("ETDEBUT")
            Me.columnETFIN = MyBase.Columns("ETFIN")
            Me.columnETDUREE = MyBase.Columns("ETDUREE")
            Me.columnETDUREEDIX = MyBase.Columns("ETDUREEDIX")
            Me.columnETFACTEURTEMPS = MyBase.Columns("ETFACTEURTEMPS")
            Me.columnTEMPSSIMPLE = MyBase.Columns("TEMPSSIMPLE")
            Me.columnTEMPSETDEMI = MyBase.Columns("TEMPSETDEMI")
            Me.columnTEMPSDOUBLE = MyBase.Columns("TEMPSDOUBLE")
            Me.columnTEMPSTRIPLE = MyBase.Columns("TEMPSTRIPLE")
            Me.columnTEMPSAVECFACTEUR = MyBase.Columns("TEMPSAVECFACTEUR")
            Me.columnETCOUT = MyBase.Columns("ETCOUT")
            Me.columnETCOUTSPECIAL = MyBase.Columns("ETCOUTSPECIAL")
            Me.columnETINDARCHIVES = MyBase.Columns("ETINDARCHIVES")
            Me.columnETNOEMPLOYES = MyBase.Columns("ETNOEMPLOYES")
            Me.columnSDATEJOUR = MyBase.Columns("SDATEJOUR")
            Me.columnETREFERENCE = MyBase.Columns("ETREFERENCE")
            Me.columnETNOFACTURE = MyBase.Columns("ETNOFACTURE")
            Me.columnETVENDANT = MyBase.Columns("ETVENDANT")
            Me.columnHEUREFIN = MyBase.Columns("HEUREFIN")
            Me.columnHEUREDEBUT = MyBase.Columns("HEUREDEBUT")
            Me.columnTAUXHORAIREFACTURATION = MyBase.Columns("TAUXHORAIREFACTURATION")
            Me.columnAFFFACTURE = MyBase.Columns("AFFFACTURE")
            Me.columnFADATE = MyBase.Columns("FADATE")
            Me.columnFANUMERO = MyBase.Columns("FANUMERO")
            Me.columnDESCRPROJETACTIVITE = MyBase.Columns("DESCRPROJETACTIVITE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnMONTANTFACTURE = New Global.System.Data.DataColumn("MONTANTFACTURE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTANTFACTURE)
            Me.columnEMNOQUART = New Global.System.Data.DataColumn("EMNOQUART", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMNOQUART)
            Me.columnPROJET = New Global.System.Data.DataColumn("PROJET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPROJET)
            Me.columnPJNUMERO = New Global.System.Data.DataColumn("PJNUMERO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPJNUMERO)
            Me.columnPJNOSEQ = New Global.System.Data.DataColumn("PJNOSEQ", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPJNOSEQ)
            Me.columnETNOSEQ = New Global.System.Data.DataColumn("ETNOSEQ", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETNOSEQ)
            Me.columnNOMCOMPLET = New Global.System.Data.DataColumn("NOMCOMPLET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMCOMPLET)
            Me.columnEMPRENOM = New Global.System.Data.DataColumn("EMPRENOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMPRENOM)
            Me.columnEMNOM = New Global.System.Data.DataColumn("EMNOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMNOM)
            Me.columnEMNOEMPL = New Global.System.Data.DataColumn("EMNOEMPL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMNOEMPL)
            Me.columnTPDESCRABR = New Global.System.Data.DataColumn("TPDESCRABR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTPDESCRABR)
            Me.columnPJNOPROJET = New Global.System.Data.DataColumn("PJNOPROJET", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPJNOPROJET)
            Me.columnPJDESCRIPTION = New Global.System.Data.DataColumn("PJDESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPJDESCRIPTION)
            Me.columnPJNOCLIENT = New Global.System.Data.DataColumn("PJNOCLIENT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPJNOCLIENT)
            Me.columnETNOCODEACTIVITE = New Global.System.Data.DataColumn("ETNOCODEACTIVITE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETNOCODEACTIVITE)
            Me.columnACTIVITE = New Global.System.Data.DataColumn("ACTIVITE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTIVITE)
            Me.columnCLNOM = New Global.System.Data.DataColumn("CLNOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLNOM)
            Me.columnETDEBUT = New Global.System.Data.DataColumn("ETDEBUT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETDEBUT)
            Me.columnETFIN = New Global.System.Data.DataColumn("ETFIN", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETFIN)
            Me.columnETDUREE = New Global.System.Data.DataColumn("ETDUREE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETDUREE)
            Me.columnETDUREEDIX = New Global.System.Data.DataColumn("ETDUREEDIX", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETDUREEDIX)
            Me.columnETFACTEURTEMPS = New Global.System.Data.DataColumn("ETFACTEURTEMPS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETFACTEURTEMPS)
            Me.columnTEMPSSIMPLE = New Global.System.Data.DataColumn("TEMPSSIMPLE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEMPSSIMPLE)
            Me.columnTEMPSETDEMI = New Global.System.Data.DataColumn("TEMPSETDEMI", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEMPSETDEMI)
            Me.columnTEMPSDOUBLE = New Global.System.Data.DataColumn("TEMPSDOUBLE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEMPSDOUBLE)
            Me.columnTEMPSTRIPLE = New Global.System.Data.DataColumn("TEMPSTRIPLE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEMPSTRIPLE)
            Me.columnTEMPSAVECFACTEUR = New Global.System.Data.DataColumn("TEMPSAVECFACTEUR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEMPSAVECFACTEUR)
            Me.columnETCOUT = New Global.System.Data.DataColumn("ETCOUT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETCOUT)
            Me.columnETCOUTSPECIAL = New Global.System.Data.DataColumn("ETCOUTSPECIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETCOUTSPECIAL)
            Me.columnETINDARCHIVES = New Global.System.Data.DataColumn("ETINDARCHIVES", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETINDARCHIVES)
            Me.columnETNOEMPLOYES = New Global.System.Data.DataColumn("ETNOEMPLOYES", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETNOEMPLOYES)
            Me.columnSDATEJOUR = New Global.System.Data.DataColumn("SDATEJOUR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSDATEJOUR)
            Me.columnETREFERENCE = New Global.System.Data.DataColumn("ETREFERENCE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETREFERENCE)
            Me.columnETNOFACTURE = New Global.System.Data.DataColumn("ETNOFACTURE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETNOFACTURE)
            Me.columnETVENDANT = New Global.System.Data.DataColumn("ETVENDANT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETVENDANT)
            Me.columnHEUREFIN = New Global.System.Data.DataColumn("HEUREFIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHEUREFIN)
            Me.columnHEUREDEBUT = New Global.System.Data.DataColumn("HEUREDEBUT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHEUREDEBUT)
            Me.columnTAUXHORAIREFACTURATION = New Global.System.Data.DataColumn("TAUXHORAIREFACTURATION", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAUXHORAIREFACTURATION)
            Me.columnAFFFACTURE = New Global.System.Data.DataColumn("AFFFACTURE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAFFFACTURE)
            Me.columnFADATE = New Global.System.Data.DataColumn("FADATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFADATE)
            Me.columnFANUMERO = New Global.System.Data.DataColumn("FANUMERO", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFANUMERO)
            Me.columnDESCRPROJETACTIVITE = New Global.System.Data.DataColumn("DESCRPROJETACTIVITE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRPROJETACTIVITE)
            Me.columnPROJET.MaxLength = 18
            Me.columnPJNUMERO.MaxLength = 50
            Me.columnNOMCOMPLET.MaxLength = 51
            Me.columnEMPRENOM.MaxLength = 25
            Me.columnEMNOM.MaxLength = 25
            Me.columnEMNOEMPL.MaxLength = 10
            Me.columnTPDESCRABR.MaxLength = 2
            Me.columnPJDESCRIPTION.MaxLength = 250
            Me.columnACTIVITE.MaxLength = 50
            Me.columnCLNOM.MaxLength = 50
            Me.columnETDUREE.MaxLength = 5
            Me.columnSDATEJOUR.MaxLength = 25
            Me.columnETREFERENCE.MaxLength = 25
            Me.columnHEUREFIN.MaxLength = 15
            Me.columnHEUREDEBUT.MaxLength = 15
            Me.columnAFFFACTURE.MaxLength = 54
            Me.columnDESCRPROJETACTIVITE.MaxLength = 301
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewV_COMPILTEMPSPROJETSRow() As V_COMPILTEMPSPROJETSRow
            Return CType(Me.NewRow,V_COMPILTEMPSPROJETSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_COMPILTEMPSPROJETSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_COMPILTEMPSPROJETSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.V_COMPILTEMPSPROJETSRowChangedEvent) Is Nothing) Then
                RaiseEvent V_COMPILTEMPSPROJETSRowChanged(Me, New V_COMPILTEMPSPROJETSRowChangeEvent(CType(e.Row,V_COMPILTEMPSPROJETSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.V_COMPILTEMPSPROJETSRowChangingEvent) Is Nothing) Then
                RaiseEvent V_COMPILTEMPSPROJETSRowChanging(Me, New V_COMPILTEMPSPROJETSRowChangeEvent(CType(e.Row,V_COMPILTEMPSPROJETSRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
