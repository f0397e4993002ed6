Partial Class XR_CompilTempsProjets
    Inherits DevExpress.XtraReports.UI.XtraReport

    'REMARQUE : la procédure suivante est requise par Concepteur de Rapports
    'Elle peut être modifiée à l'aide du Concepteur de Rapports.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XR_CompilTempsProjets))
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary2 As DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary3 As DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary10 As DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary11 As DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary12 As DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary4 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary5 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary6 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary7 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary8 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary9 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Dim XrSummary13 As DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary14 As DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary15 As DevExpress.XtraReports.UI.XRSummary
        XrSummary2 = New DevExpress.XtraReports.UI.XRSummary()
        XrSummary3 = New DevExpress.XtraReports.UI.XRSummary()
        XrSummary10 = New DevExpress.XtraReports.UI.XRSummary()
        XrSummary11 = New DevExpress.XtraReports.UI.XRSummary()
        XrSummary12 = New DevExpress.XtraReports.UI.XRSummary()
        XrSummary13 = New DevExpress.XtraReports.UI.XRSummary()
        XrSummary14 = New DevExpress.XtraReports.UI.XRSummary()
        XrSummary15 = New DevExpress.XtraReports.UI.XRSummary()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.Title = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.FieldCaption = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.PageInfo = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.DataField = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.PageFooterBand1 = New DevExpress.XtraReports.UI.PageFooterBand()
        Me.XrLine5 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrPageInfo2 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.lblFooter = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.ReportHeaderBand1 = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.lblCritActivites = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCritPeriode = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCLContact = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffCLContact = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCLTelephone = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffCLTelephone = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffCLVille = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCLVille = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffCLAdresse = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCLAdresse = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCLNom = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffClient = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffCLNom = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDescription = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffDescription = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNoProjet = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffNoProjet = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCreeLe = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffCreeLe = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffProjet = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblHeader = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageInfo3 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.XrLine3 = New DevExpress.XtraReports.UI.XRLine()
        Me.lblCritEmployes = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffCritere = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTitre = New DevExpress.XtraReports.UI.XRLabel()
        Me.GroupFooterBand1 = New DevExpress.XtraReports.UI.GroupFooterBand()
        Me.ReportFooterBand1 = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.lbl_TempsEstime = New DevExpress.XtraReports.UI.XRLabel()
        Me.lbl_TempsEffectue = New DevExpress.XtraReports.UI.XRLabel()
        Me.lbl_PourcentageEffectue = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel30 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel40 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel41 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPanel2 = New DevExpress.XtraReports.UI.XRPanel()
        Me.lblTOTTempsTravaille = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTOTTempsAvecFacteur = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTOTTempsTriple = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTOTTempsDouble = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTOTTempsEtDemi = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTOTTempsSimple = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblGTTempsTotalAvecFacteur = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblGTTempsTotalTravaille = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblGTTempsDouble = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblGTTempsTriple = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblGTTempsEtDemi = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblGTTempsSimple = New DevExpress.XtraReports.UI.XRLabel()
        Me.PanelStats = New DevExpress.XtraReports.UI.XRPanel()
        Me.lblCoutPIECES = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffPIECES = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFacturePIECES = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblProfitPIECES = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAFacturerPIECES = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine8 = New DevExpress.XtraReports.UI.XRLine()
        Me.lblProfitMDO = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffProfit = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblProfitGT = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblProfitDEP = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAFacturerMDO = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffAFacturer = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAFacturerGT = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAFacturerDEP = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFactureMDO = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffFacture2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFactureGT = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFactureDEP = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCoutGT = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCoutDEP = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCoutMDO = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffCout2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffGT = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffDEP = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffMDO = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMarginBand1 = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMarginBand1 = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.DetailReport_MDOSansDetail = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail3 = New DevExpress.XtraReports.UI.DetailBand()
        Me.lblFactureMDOSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.DS_V_CompilTempsProjet1 = New SelsaTor.DS_CompilTempsClient()
        Me.lblFacturableMDOSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCoutMDOSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel36 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel35 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel34 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel32 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel31 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel27 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel24 = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader1 = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.lblGroupeSansDetailMDO = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel18 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel14 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine7 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLine6 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffFacturableMDOSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffFactureMDOSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffCoutMDOSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.XrLine12 = New DevExpress.XtraReports.UI.XRLine()
        Me.DetailReport_MDO = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail1 = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel13 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel23 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel21 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFieldFacture = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFieldFacturable = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFieldCout = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel29 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.GroupFooter1 = New DevExpress.XtraReports.UI.GroupFooterBand()
        Me.XrLine4 = New DevExpress.XtraReports.UI.XRLine()
        Me.lblAffSousTotal = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSumCout = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSumFacture = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSumFacturable = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPanel1 = New DevExpress.XtraReports.UI.XRPanel()
        Me.lblTempsTotalAvecFacteur = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel26 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel25 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTempsTotalTravaille = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel20 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTempsDouble = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTempsTriple = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel19 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTempsEtDemi = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel12 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel33 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTempsSimple = New DevExpress.XtraReports.UI.XRLabel()
        Me.GroupHeader1 = New DevExpress.XtraReports.UI.GroupHeaderBand()
        Me.lblAffFacture3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFacturable = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFacture = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFin = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNoEmpl = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblActivite = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblRef = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblEmploye = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCout = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLine2 = New DevExpress.XtraReports.UI.XRLine()
        Me.lblDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDebut = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDuree = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFacteur = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblGroupement2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.lblMDOTitre = New DevExpress.XtraReports.UI.XRLabel()
        Me.V_COMPILTEMPSPROJETSTableAdapter = New SelsaTor.DS_CompilTempsClientTableAdapters.V_COMPILTEMPSPROJETSTableAdapter()
        Me.DetailReport_DEP = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail2 = New DevExpress.XtraReports.UI.DetailBand()
        Me.lblFieldDEPVendantUn = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFieldDEPCoutUn = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel22 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFieldDEPFacture = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFieldDEPFacturable = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFieldDEPCout = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel17 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel16 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel15 = New DevExpress.XtraReports.UI.XRLabel()
        Me.GroupHeader2 = New DevExpress.XtraReports.UI.GroupHeaderBand()
        Me.lblDEPVendantUn = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDEPCoutUn = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDEPQte = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblGroupementDEP = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffFactureDEP = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDEPNoRef = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDEPFacture = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDEPFacturable = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDEPDescription = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDEPCout = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDEPDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine9 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLine10 = New DevExpress.XtraReports.UI.XRLine()
        Me.GroupFooter2 = New DevExpress.XtraReports.UI.GroupFooterBand()
        Me.lblSumDEPFacture = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine11 = New DevExpress.XtraReports.UI.XRLine()
        Me.lblSumDEPFacturable = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDEPTotal = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSumDEPCout = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader2 = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.lblDEPTitre = New DevExpress.XtraReports.UI.XRLabel()
        Me.V_COMPILTEMPSPROJETSAdapter1 = New SelsaTor.DS_CompilTempsClientTableAdapters.V_COMPILTEMPSPROJETSTableAdapter()
        Me.DEPENSESTableAdapter = New SelsaTor.DS_CompilTempsClientTableAdapters.DEPENSESTableAdapter()
        Me.DetailReport_DEPSansDetail = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail4 = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel38 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCoutDEPSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFacturableDEPSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFactureDEPSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader3 = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.lblAffFacturableDEPSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblGroupeFactureSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffFactureDEPSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine14 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLine13 = New DevExpress.XtraReports.UI.XRLine()
        Me.lblAffCoutDEPSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel37 = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportFooter1 = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.XrLine15 = New DevExpress.XtraReports.UI.XRLine()
        Me.DetailReport_PIECES = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail5 = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel54 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel43 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFieldPIECESFacturable = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFieldPIECESVendantUn = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFieldPIECESFacture = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFieldPIECESCout = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel42 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFieldPIECESCoutUn = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader4 = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.XrLabel47 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel11 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblPIECESCout = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel39 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel28 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine16 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLine17 = New DevExpress.XtraReports.UI.XRLine()
        Me.lblPIECESFacturable = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblPIECESCoutUn = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblPIECESVendantUn = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblPIECESFacture = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportFooter2 = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.XrLine20 = New DevExpress.XtraReports.UI.XRLine()
        Me.lblSumPIECESFacture = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSumPIECESFacturable = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSumPIECESCout = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblPIECESTotal = New DevExpress.XtraReports.UI.XRLabel()
        Me.V_PIECESPROJETSTableAdapter = New SelsaTor.DS_CompilTempsClientTableAdapters.V_PIECESPROJETSTableAdapter()
        Me.DetailReport_PIECESSansDetail = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail6 = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel62 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblCoutPIECESSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFacturePIECESSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblFacturablePIECESSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader5 = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.lblAffFacturePIECESSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel56 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffFacturablePIECESSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine19 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLabel46 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblAffCoutPIECESSansDetail = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine18 = New DevExpress.XtraReports.UI.XRLine()
        Me.ReportFooter3 = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.XrLine21 = New DevExpress.XtraReports.UI.XRLine()
        CType(Me.DS_V_CompilTempsProjet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        resources.ApplyResources(Me.Detail, "Detail")
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.StyleName = "DataField"
        '
        'Title
        '
        Me.Title.BackColor = System.Drawing.Color.White
        Me.Title.BorderColor = System.Drawing.SystemColors.ControlText
        Me.Title.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        Me.Title.BorderWidth = 1
        Me.Title.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Bold)
        Me.Title.ForeColor = System.Drawing.Color.Maroon
        Me.Title.Name = "Title"
        '
        'FieldCaption
        '
        Me.FieldCaption.BackColor = System.Drawing.Color.White
        Me.FieldCaption.BorderColor = System.Drawing.SystemColors.ControlText
        Me.FieldCaption.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        Me.FieldCaption.BorderWidth = 1
        Me.FieldCaption.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.FieldCaption.ForeColor = System.Drawing.Color.Maroon
        Me.FieldCaption.Name = "FieldCaption"
        '
        'PageInfo
        '
        Me.PageInfo.BackColor = System.Drawing.Color.White
        Me.PageInfo.BorderColor = System.Drawing.SystemColors.ControlText
        Me.PageInfo.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        Me.PageInfo.BorderWidth = 1
        Me.PageInfo.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold)
        Me.PageInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PageInfo.Name = "PageInfo"
        '
        'DataField
        '
        Me.DataField.BackColor = System.Drawing.Color.White
        Me.DataField.BorderColor = System.Drawing.SystemColors.ControlText
        Me.DataField.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        Me.DataField.BorderWidth = 1
        Me.DataField.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.DataField.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DataField.Name = "DataField"
        Me.DataField.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'PageFooterBand1
        '
        Me.PageFooterBand1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine5, Me.XrPageInfo2, Me.lblFooter})
        resources.ApplyResources(Me.PageFooterBand1, "PageFooterBand1")
        Me.PageFooterBand1.Name = "PageFooterBand1"
        '
        'XrLine5
        '
        resources.ApplyResources(Me.XrLine5, "XrLine5")
        Me.XrLine5.Name = "XrLine5"
        Me.XrLine5.StylePriority.UseBorderColor = False
        Me.XrLine5.StylePriority.UseForeColor = False
        '
        'XrPageInfo2
        '
        resources.ApplyResources(Me.XrPageInfo2, "XrPageInfo2")
        Me.XrPageInfo2.Name = "XrPageInfo2"
        Me.XrPageInfo2.StyleName = "PageInfo"
        '
        'lblFooter
        '
        Me.lblFooter.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblFooter, "lblFooter")
        Me.lblFooter.Name = "lblFooter"
        Me.lblFooter.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFooter.StylePriority.UseBorders = False
        Me.lblFooter.StylePriority.UseFont = False
        '
        'XrPageInfo1
        '
        resources.ApplyResources(Me.XrPageInfo1, "XrPageInfo1")
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime
        Me.XrPageInfo1.StyleName = "PageInfo"
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        '
        'ReportHeaderBand1
        '
        Me.ReportHeaderBand1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblCritActivites, Me.lblCritPeriode, Me.lblCLContact, Me.lblAffCLContact, Me.lblCLTelephone, Me.lblAffCLTelephone, Me.lblAffCLVille, Me.lblCLVille, Me.lblAffCLAdresse, Me.lblCLAdresse, Me.lblCLNom, Me.lblAffClient, Me.lblAffCLNom, Me.lblDescription, Me.lblAffDescription, Me.lblNoProjet, Me.lblAffNoProjet, Me.lblCreeLe, Me.lblAffCreeLe, Me.lblAffProjet, Me.lblHeader, Me.XrPageInfo3, Me.XrLine3, Me.lblCritEmployes, Me.lblAffCritere, Me.lblTitre, Me.XrPageInfo1})
        resources.ApplyResources(Me.ReportHeaderBand1, "ReportHeaderBand1")
        Me.ReportHeaderBand1.Name = "ReportHeaderBand1"
        '
        'lblCritActivites
        '
        resources.ApplyResources(Me.lblCritActivites, "lblCritActivites")
        Me.lblCritActivites.Name = "lblCritActivites"
        Me.lblCritActivites.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCritActivites.StylePriority.UseFont = False
        '
        'lblCritPeriode
        '
        resources.ApplyResources(Me.lblCritPeriode, "lblCritPeriode")
        Me.lblCritPeriode.Name = "lblCritPeriode"
        Me.lblCritPeriode.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCritPeriode.StylePriority.UseFont = False
        '
        'lblCLContact
        '
        resources.ApplyResources(Me.lblCLContact, "lblCLContact")
        Me.lblCLContact.Name = "lblCLContact"
        Me.lblCLContact.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCLContact.StylePriority.UseFont = False
        '
        'lblAffCLContact
        '
        resources.ApplyResources(Me.lblAffCLContact, "lblAffCLContact")
        Me.lblAffCLContact.Name = "lblAffCLContact"
        Me.lblAffCLContact.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLContact.StylePriority.UseFont = False
        '
        'lblCLTelephone
        '
        resources.ApplyResources(Me.lblCLTelephone, "lblCLTelephone")
        Me.lblCLTelephone.Name = "lblCLTelephone"
        Me.lblCLTelephone.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCLTelephone.StylePriority.UseFont = False
        '
        'lblAffCLTelephone
        '
        resources.ApplyResources(Me.lblAffCLTelephone, "lblAffCLTelephone")
        Me.lblAffCLTelephone.Name = "lblAffCLTelephone"
        Me.lblAffCLTelephone.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLTelephone.StylePriority.UseFont = False
        '
        'lblAffCLVille
        '
        resources.ApplyResources(Me.lblAffCLVille, "lblAffCLVille")
        Me.lblAffCLVille.Name = "lblAffCLVille"
        Me.lblAffCLVille.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLVille.StylePriority.UseFont = False
        '
        'lblCLVille
        '
        resources.ApplyResources(Me.lblCLVille, "lblCLVille")
        Me.lblCLVille.Name = "lblCLVille"
        Me.lblCLVille.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCLVille.StylePriority.UseFont = False
        '
        'lblAffCLAdresse
        '
        resources.ApplyResources(Me.lblAffCLAdresse, "lblAffCLAdresse")
        Me.lblAffCLAdresse.Name = "lblAffCLAdresse"
        Me.lblAffCLAdresse.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLAdresse.StylePriority.UseFont = False
        '
        'lblCLAdresse
        '
        resources.ApplyResources(Me.lblCLAdresse, "lblCLAdresse")
        Me.lblCLAdresse.Name = "lblCLAdresse"
        Me.lblCLAdresse.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCLAdresse.StylePriority.UseFont = False
        '
        'lblCLNom
        '
        resources.ApplyResources(Me.lblCLNom, "lblCLNom")
        Me.lblCLNom.Name = "lblCLNom"
        Me.lblCLNom.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCLNom.StylePriority.UseFont = False
        '
        'lblAffClient
        '
        resources.ApplyResources(Me.lblAffClient, "lblAffClient")
        Me.lblAffClient.Name = "lblAffClient"
        Me.lblAffClient.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffClient.StylePriority.UseFont = False
        '
        'lblAffCLNom
        '
        resources.ApplyResources(Me.lblAffCLNom, "lblAffCLNom")
        Me.lblAffCLNom.Name = "lblAffCLNom"
        Me.lblAffCLNom.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLNom.StylePriority.UseFont = False
        '
        'lblDescription
        '
        resources.ApplyResources(Me.lblDescription, "lblDescription")
        Me.lblDescription.Multiline = True
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDescription.StylePriority.UseFont = False
        '
        'lblAffDescription
        '
        resources.ApplyResources(Me.lblAffDescription, "lblAffDescription")
        Me.lblAffDescription.Name = "lblAffDescription"
        Me.lblAffDescription.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffDescription.StylePriority.UseFont = False
        '
        'lblNoProjet
        '
        resources.ApplyResources(Me.lblNoProjet, "lblNoProjet")
        Me.lblNoProjet.Name = "lblNoProjet"
        Me.lblNoProjet.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblNoProjet.StylePriority.UseFont = False
        '
        'lblAffNoProjet
        '
        resources.ApplyResources(Me.lblAffNoProjet, "lblAffNoProjet")
        Me.lblAffNoProjet.Name = "lblAffNoProjet"
        Me.lblAffNoProjet.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffNoProjet.StylePriority.UseFont = False
        '
        'lblCreeLe
        '
        resources.ApplyResources(Me.lblCreeLe, "lblCreeLe")
        Me.lblCreeLe.Name = "lblCreeLe"
        Me.lblCreeLe.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCreeLe.StylePriority.UseFont = False
        '
        'lblAffCreeLe
        '
        resources.ApplyResources(Me.lblAffCreeLe, "lblAffCreeLe")
        Me.lblAffCreeLe.Name = "lblAffCreeLe"
        Me.lblAffCreeLe.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCreeLe.StylePriority.UseFont = False
        '
        'lblAffProjet
        '
        resources.ApplyResources(Me.lblAffProjet, "lblAffProjet")
        Me.lblAffProjet.Name = "lblAffProjet"
        Me.lblAffProjet.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffProjet.StylePriority.UseFont = False
        '
        'lblHeader
        '
        Me.lblHeader.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblHeader, "lblHeader")
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblHeader.StylePriority.UseBorders = False
        Me.lblHeader.StylePriority.UseFont = False
        Me.lblHeader.StylePriority.UseTextAlignment = False
        '
        'XrPageInfo3
        '
        resources.ApplyResources(Me.XrPageInfo3, "XrPageInfo3")
        Me.XrPageInfo3.Name = "XrPageInfo3"
        Me.XrPageInfo3.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime
        Me.XrPageInfo3.StyleName = "PageInfo"
        Me.XrPageInfo3.StylePriority.UseTextAlignment = False
        '
        'XrLine3
        '
        resources.ApplyResources(Me.XrLine3, "XrLine3")
        Me.XrLine3.Name = "XrLine3"
        Me.XrLine3.StylePriority.UseBorderColor = False
        Me.XrLine3.StylePriority.UseForeColor = False
        '
        'lblCritEmployes
        '
        resources.ApplyResources(Me.lblCritEmployes, "lblCritEmployes")
        Me.lblCritEmployes.Name = "lblCritEmployes"
        Me.lblCritEmployes.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCritEmployes.StylePriority.UseFont = False
        '
        'lblAffCritere
        '
        resources.ApplyResources(Me.lblAffCritere, "lblAffCritere")
        Me.lblAffCritere.Name = "lblAffCritere"
        Me.lblAffCritere.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCritere.StylePriority.UseFont = False
        '
        'lblTitre
        '
        resources.ApplyResources(Me.lblTitre, "lblTitre")
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.StyleName = "Title"
        Me.lblTitre.StylePriority.UseFont = False
        '
        'GroupFooterBand1
        '
        resources.ApplyResources(Me.GroupFooterBand1, "GroupFooterBand1")
        Me.GroupFooterBand1.Name = "GroupFooterBand1"
        '
        'ReportFooterBand1
        '
        Me.ReportFooterBand1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lbl_TempsEstime, Me.lbl_TempsEffectue, Me.lbl_PourcentageEffectue, Me.XrLabel30, Me.XrLabel40, Me.XrLabel41, Me.XrPanel2, Me.PanelStats})
        resources.ApplyResources(Me.ReportFooterBand1, "ReportFooterBand1")
        Me.ReportFooterBand1.KeepTogether = True
        Me.ReportFooterBand1.Name = "ReportFooterBand1"
        '
        'lbl_TempsEstime
        '
        Me.lbl_TempsEstime.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lbl_TempsEstime, "lbl_TempsEstime")
        Me.lbl_TempsEstime.Name = "lbl_TempsEstime"
        Me.lbl_TempsEstime.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbl_TempsEstime.StylePriority.UseBorders = False
        Me.lbl_TempsEstime.StylePriority.UseFont = False
        Me.lbl_TempsEstime.StylePriority.UseTextAlignment = False
        '
        'lbl_TempsEffectue
        '
        Me.lbl_TempsEffectue.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lbl_TempsEffectue, "lbl_TempsEffectue")
        Me.lbl_TempsEffectue.Name = "lbl_TempsEffectue"
        Me.lbl_TempsEffectue.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbl_TempsEffectue.StylePriority.UseBorders = False
        Me.lbl_TempsEffectue.StylePriority.UseFont = False
        Me.lbl_TempsEffectue.StylePriority.UseTextAlignment = False
        '
        'lbl_PourcentageEffectue
        '
        Me.lbl_PourcentageEffectue.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lbl_PourcentageEffectue, "lbl_PourcentageEffectue")
        Me.lbl_PourcentageEffectue.Name = "lbl_PourcentageEffectue"
        Me.lbl_PourcentageEffectue.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbl_PourcentageEffectue.StylePriority.UseBorders = False
        Me.lbl_PourcentageEffectue.StylePriority.UseFont = False
        Me.lbl_PourcentageEffectue.StylePriority.UseTextAlignment = False
        '
        'XrLabel30
        '
        Me.XrLabel30.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.XrLabel30, "XrLabel30")
        Me.XrLabel30.Name = "XrLabel30"
        Me.XrLabel30.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel30.StylePriority.UseBorders = False
        Me.XrLabel30.StylePriority.UseFont = False
        '
        'XrLabel40
        '
        Me.XrLabel40.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.XrLabel40, "XrLabel40")
        Me.XrLabel40.Name = "XrLabel40"
        Me.XrLabel40.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel40.StylePriority.UseBorders = False
        Me.XrLabel40.StylePriority.UseFont = False
        '
        'XrLabel41
        '
        Me.XrLabel41.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.XrLabel41, "XrLabel41")
        Me.XrLabel41.Name = "XrLabel41"
        Me.XrLabel41.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel41.StylePriority.UseBorders = False
        Me.XrLabel41.StylePriority.UseFont = False
        '
        'XrPanel2
        '
        Me.XrPanel2.Borders = CType(15, DevExpress.XtraPrinting.BorderSide)
        Me.XrPanel2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblTOTTempsTravaille, Me.lblTOTTempsAvecFacteur, Me.lblTOTTempsTriple, Me.lblTOTTempsDouble, Me.lblTOTTempsEtDemi, Me.lblTOTTempsSimple, Me.lblGTTempsTotalAvecFacteur, Me.lblGTTempsTotalTravaille, Me.lblGTTempsDouble, Me.lblGTTempsTriple, Me.lblGTTempsEtDemi, Me.lblGTTempsSimple})
        resources.ApplyResources(Me.XrPanel2, "XrPanel2")
        Me.XrPanel2.Name = "XrPanel2"
        Me.XrPanel2.StylePriority.UseBorders = False
        '
        'lblTOTTempsTravaille
        '
        Me.lblTOTTempsTravaille.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblTOTTempsTravaille, "lblTOTTempsTravaille")
        Me.lblTOTTempsTravaille.Name = "lblTOTTempsTravaille"
        Me.lblTOTTempsTravaille.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTOTTempsTravaille.StylePriority.UseBorders = False
        Me.lblTOTTempsTravaille.StylePriority.UseFont = False
        Me.lblTOTTempsTravaille.StylePriority.UseTextAlignment = False
        '
        'lblTOTTempsAvecFacteur
        '
        Me.lblTOTTempsAvecFacteur.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblTOTTempsAvecFacteur, "lblTOTTempsAvecFacteur")
        Me.lblTOTTempsAvecFacteur.Name = "lblTOTTempsAvecFacteur"
        Me.lblTOTTempsAvecFacteur.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTOTTempsAvecFacteur.StylePriority.UseBorders = False
        Me.lblTOTTempsAvecFacteur.StylePriority.UseFont = False
        Me.lblTOTTempsAvecFacteur.StylePriority.UseTextAlignment = False
        '
        'lblTOTTempsTriple
        '
        Me.lblTOTTempsTriple.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblTOTTempsTriple, "lblTOTTempsTriple")
        Me.lblTOTTempsTriple.Name = "lblTOTTempsTriple"
        Me.lblTOTTempsTriple.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTOTTempsTriple.StylePriority.UseBorders = False
        Me.lblTOTTempsTriple.StylePriority.UseFont = False
        Me.lblTOTTempsTriple.StylePriority.UseTextAlignment = False
        '
        'lblTOTTempsDouble
        '
        Me.lblTOTTempsDouble.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblTOTTempsDouble, "lblTOTTempsDouble")
        Me.lblTOTTempsDouble.Name = "lblTOTTempsDouble"
        Me.lblTOTTempsDouble.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTOTTempsDouble.StylePriority.UseBorders = False
        Me.lblTOTTempsDouble.StylePriority.UseFont = False
        Me.lblTOTTempsDouble.StylePriority.UseTextAlignment = False
        '
        'lblTOTTempsEtDemi
        '
        Me.lblTOTTempsEtDemi.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblTOTTempsEtDemi, "lblTOTTempsEtDemi")
        Me.lblTOTTempsEtDemi.Name = "lblTOTTempsEtDemi"
        Me.lblTOTTempsEtDemi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTOTTempsEtDemi.StylePriority.UseBorders = False
        Me.lblTOTTempsEtDemi.StylePriority.UseFont = False
        Me.lblTOTTempsEtDemi.StylePriority.UseTextAlignment = False
        '
        'lblTOTTempsSimple
        '
        Me.lblTOTTempsSimple.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblTOTTempsSimple, "lblTOTTempsSimple")
        Me.lblTOTTempsSimple.Name = "lblTOTTempsSimple"
        Me.lblTOTTempsSimple.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTOTTempsSimple.StylePriority.UseBorders = False
        Me.lblTOTTempsSimple.StylePriority.UseFont = False
        Me.lblTOTTempsSimple.StylePriority.UseTextAlignment = False
        '
        'lblGTTempsTotalAvecFacteur
        '
        Me.lblGTTempsTotalAvecFacteur.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblGTTempsTotalAvecFacteur, "lblGTTempsTotalAvecFacteur")
        Me.lblGTTempsTotalAvecFacteur.Name = "lblGTTempsTotalAvecFacteur"
        Me.lblGTTempsTotalAvecFacteur.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblGTTempsTotalAvecFacteur.StylePriority.UseBorders = False
        Me.lblGTTempsTotalAvecFacteur.StylePriority.UseFont = False
        '
        'lblGTTempsTotalTravaille
        '
        Me.lblGTTempsTotalTravaille.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblGTTempsTotalTravaille, "lblGTTempsTotalTravaille")
        Me.lblGTTempsTotalTravaille.Name = "lblGTTempsTotalTravaille"
        Me.lblGTTempsTotalTravaille.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblGTTempsTotalTravaille.StylePriority.UseBorders = False
        Me.lblGTTempsTotalTravaille.StylePriority.UseFont = False
        '
        'lblGTTempsDouble
        '
        Me.lblGTTempsDouble.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblGTTempsDouble, "lblGTTempsDouble")
        Me.lblGTTempsDouble.Name = "lblGTTempsDouble"
        Me.lblGTTempsDouble.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblGTTempsDouble.StylePriority.UseBorders = False
        Me.lblGTTempsDouble.StylePriority.UseFont = False
        '
        'lblGTTempsTriple
        '
        Me.lblGTTempsTriple.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblGTTempsTriple, "lblGTTempsTriple")
        Me.lblGTTempsTriple.Name = "lblGTTempsTriple"
        Me.lblGTTempsTriple.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblGTTempsTriple.StylePriority.UseBorders = False
        Me.lblGTTempsTriple.StylePriority.UseFont = False
        '
        'lblGTTempsEtDemi
        '
        Me.lblGTTempsEtDemi.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblGTTempsEtDemi, "lblGTTempsEtDemi")
        Me.lblGTTempsEtDemi.Name = "lblGTTempsEtDemi"
        Me.lblGTTempsEtDemi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblGTTempsEtDemi.StylePriority.UseBorders = False
        Me.lblGTTempsEtDemi.StylePriority.UseFont = False
        '
        'lblGTTempsSimple
        '
        Me.lblGTTempsSimple.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblGTTempsSimple, "lblGTTempsSimple")
        Me.lblGTTempsSimple.Name = "lblGTTempsSimple"
        Me.lblGTTempsSimple.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblGTTempsSimple.StylePriority.UseBorders = False
        Me.lblGTTempsSimple.StylePriority.UseFont = False
        '
        'PanelStats
        '
        Me.PanelStats.Borders = CType(15, DevExpress.XtraPrinting.BorderSide)
        Me.PanelStats.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblCoutPIECES, Me.lblAffPIECES, Me.lblFacturePIECES, Me.lblProfitPIECES, Me.lblAFacturerPIECES, Me.XrLine8, Me.lblProfitMDO, Me.lblAffProfit, Me.lblProfitGT, Me.lblProfitDEP, Me.lblAFacturerMDO, Me.lblAffAFacturer, Me.lblAFacturerGT, Me.lblAFacturerDEP, Me.lblFactureMDO, Me.lblAffFacture2, Me.lblFactureGT, Me.lblFactureDEP, Me.lblCoutGT, Me.lblCoutDEP, Me.lblCoutMDO, Me.lblAffCout2, Me.lblAffGT, Me.lblAffDEP, Me.lblAffMDO})
        resources.ApplyResources(Me.PanelStats, "PanelStats")
        Me.PanelStats.Name = "PanelStats"
        Me.PanelStats.StylePriority.UseBorders = False
        '
        'lblCoutPIECES
        '
        Me.lblCoutPIECES.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblCoutPIECES, "lblCoutPIECES")
        Me.lblCoutPIECES.Name = "lblCoutPIECES"
        Me.lblCoutPIECES.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCoutPIECES.StylePriority.UseBorders = False
        Me.lblCoutPIECES.StylePriority.UseFont = False
        Me.lblCoutPIECES.StylePriority.UseTextAlignment = False
        '
        'lblAffPIECES
        '
        Me.lblAffPIECES.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblAffPIECES, "lblAffPIECES")
        Me.lblAffPIECES.Name = "lblAffPIECES"
        Me.lblAffPIECES.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffPIECES.StylePriority.UseBorders = False
        Me.lblAffPIECES.StylePriority.UseFont = False
        '
        'lblFacturePIECES
        '
        Me.lblFacturePIECES.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblFacturePIECES, "lblFacturePIECES")
        Me.lblFacturePIECES.Name = "lblFacturePIECES"
        Me.lblFacturePIECES.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFacturePIECES.StylePriority.UseBorders = False
        Me.lblFacturePIECES.StylePriority.UseFont = False
        Me.lblFacturePIECES.StylePriority.UseTextAlignment = False
        '
        'lblProfitPIECES
        '
        Me.lblProfitPIECES.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblProfitPIECES, "lblProfitPIECES")
        Me.lblProfitPIECES.Name = "lblProfitPIECES"
        Me.lblProfitPIECES.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblProfitPIECES.StylePriority.UseBorders = False
        Me.lblProfitPIECES.StylePriority.UseFont = False
        Me.lblProfitPIECES.StylePriority.UseTextAlignment = False
        '
        'lblAFacturerPIECES
        '
        Me.lblAFacturerPIECES.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblAFacturerPIECES, "lblAFacturerPIECES")
        Me.lblAFacturerPIECES.Name = "lblAFacturerPIECES"
        Me.lblAFacturerPIECES.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAFacturerPIECES.StylePriority.UseBorders = False
        Me.lblAFacturerPIECES.StylePriority.UseFont = False
        Me.lblAFacturerPIECES.StylePriority.UseTextAlignment = False
        '
        'XrLine8
        '
        Me.XrLine8.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.XrLine8, "XrLine8")
        Me.XrLine8.Name = "XrLine8"
        Me.XrLine8.StylePriority.UseBorders = False
        '
        'lblProfitMDO
        '
        Me.lblProfitMDO.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblProfitMDO, "lblProfitMDO")
        Me.lblProfitMDO.Name = "lblProfitMDO"
        Me.lblProfitMDO.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblProfitMDO.StylePriority.UseBorders = False
        Me.lblProfitMDO.StylePriority.UseFont = False
        Me.lblProfitMDO.StylePriority.UseTextAlignment = False
        '
        'lblAffProfit
        '
        Me.lblAffProfit.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblAffProfit, "lblAffProfit")
        Me.lblAffProfit.Name = "lblAffProfit"
        Me.lblAffProfit.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffProfit.StylePriority.UseBorders = False
        Me.lblAffProfit.StylePriority.UseFont = False
        Me.lblAffProfit.StylePriority.UseTextAlignment = False
        '
        'lblProfitGT
        '
        Me.lblProfitGT.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblProfitGT, "lblProfitGT")
        Me.lblProfitGT.Name = "lblProfitGT"
        Me.lblProfitGT.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblProfitGT.StylePriority.UseBorders = False
        Me.lblProfitGT.StylePriority.UseFont = False
        Me.lblProfitGT.StylePriority.UseTextAlignment = False
        '
        'lblProfitDEP
        '
        Me.lblProfitDEP.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblProfitDEP, "lblProfitDEP")
        Me.lblProfitDEP.Name = "lblProfitDEP"
        Me.lblProfitDEP.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblProfitDEP.StylePriority.UseBorders = False
        Me.lblProfitDEP.StylePriority.UseFont = False
        Me.lblProfitDEP.StylePriority.UseTextAlignment = False
        '
        'lblAFacturerMDO
        '
        Me.lblAFacturerMDO.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblAFacturerMDO, "lblAFacturerMDO")
        Me.lblAFacturerMDO.Name = "lblAFacturerMDO"
        Me.lblAFacturerMDO.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAFacturerMDO.StylePriority.UseBorders = False
        Me.lblAFacturerMDO.StylePriority.UseFont = False
        Me.lblAFacturerMDO.StylePriority.UseTextAlignment = False
        '
        'lblAffAFacturer
        '
        Me.lblAffAFacturer.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblAffAFacturer, "lblAffAFacturer")
        Me.lblAffAFacturer.Name = "lblAffAFacturer"
        Me.lblAffAFacturer.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffAFacturer.StylePriority.UseBorders = False
        Me.lblAffAFacturer.StylePriority.UseFont = False
        Me.lblAffAFacturer.StylePriority.UseTextAlignment = False
        '
        'lblAFacturerGT
        '
        Me.lblAFacturerGT.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblAFacturerGT, "lblAFacturerGT")
        Me.lblAFacturerGT.Name = "lblAFacturerGT"
        Me.lblAFacturerGT.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAFacturerGT.StylePriority.UseBorders = False
        Me.lblAFacturerGT.StylePriority.UseFont = False
        Me.lblAFacturerGT.StylePriority.UseTextAlignment = False
        '
        'lblAFacturerDEP
        '
        Me.lblAFacturerDEP.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblAFacturerDEP, "lblAFacturerDEP")
        Me.lblAFacturerDEP.Name = "lblAFacturerDEP"
        Me.lblAFacturerDEP.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAFacturerDEP.StylePriority.UseBorders = False
        Me.lblAFacturerDEP.StylePriority.UseFont = False
        Me.lblAFacturerDEP.StylePriority.UseTextAlignment = False
        '
        'lblFactureMDO
        '
        Me.lblFactureMDO.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblFactureMDO, "lblFactureMDO")
        Me.lblFactureMDO.Name = "lblFactureMDO"
        Me.lblFactureMDO.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFactureMDO.StylePriority.UseBorders = False
        Me.lblFactureMDO.StylePriority.UseFont = False
        Me.lblFactureMDO.StylePriority.UseTextAlignment = False
        '
        'lblAffFacture2
        '
        Me.lblAffFacture2.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblAffFacture2, "lblAffFacture2")
        Me.lblAffFacture2.Name = "lblAffFacture2"
        Me.lblAffFacture2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffFacture2.StylePriority.UseBorders = False
        Me.lblAffFacture2.StylePriority.UseFont = False
        Me.lblAffFacture2.StylePriority.UseTextAlignment = False
        '
        'lblFactureGT
        '
        Me.lblFactureGT.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblFactureGT, "lblFactureGT")
        Me.lblFactureGT.Name = "lblFactureGT"
        Me.lblFactureGT.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFactureGT.StylePriority.UseBorders = False
        Me.lblFactureGT.StylePriority.UseFont = False
        Me.lblFactureGT.StylePriority.UseTextAlignment = False
        '
        'lblFactureDEP
        '
        Me.lblFactureDEP.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblFactureDEP, "lblFactureDEP")
        Me.lblFactureDEP.Name = "lblFactureDEP"
        Me.lblFactureDEP.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFactureDEP.StylePriority.UseBorders = False
        Me.lblFactureDEP.StylePriority.UseFont = False
        Me.lblFactureDEP.StylePriority.UseTextAlignment = False
        '
        'lblCoutGT
        '
        Me.lblCoutGT.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblCoutGT, "lblCoutGT")
        Me.lblCoutGT.Name = "lblCoutGT"
        Me.lblCoutGT.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCoutGT.StylePriority.UseBorders = False
        Me.lblCoutGT.StylePriority.UseFont = False
        Me.lblCoutGT.StylePriority.UseTextAlignment = False
        '
        'lblCoutDEP
        '
        Me.lblCoutDEP.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblCoutDEP, "lblCoutDEP")
        Me.lblCoutDEP.Name = "lblCoutDEP"
        Me.lblCoutDEP.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCoutDEP.StylePriority.UseBorders = False
        Me.lblCoutDEP.StylePriority.UseFont = False
        Me.lblCoutDEP.StylePriority.UseTextAlignment = False
        '
        'lblCoutMDO
        '
        Me.lblCoutMDO.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblCoutMDO, "lblCoutMDO")
        Me.lblCoutMDO.Name = "lblCoutMDO"
        Me.lblCoutMDO.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCoutMDO.StylePriority.UseBorders = False
        Me.lblCoutMDO.StylePriority.UseFont = False
        Me.lblCoutMDO.StylePriority.UseTextAlignment = False
        '
        'lblAffCout2
        '
        Me.lblAffCout2.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblAffCout2, "lblAffCout2")
        Me.lblAffCout2.Name = "lblAffCout2"
        Me.lblAffCout2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCout2.StylePriority.UseBorders = False
        Me.lblAffCout2.StylePriority.UseFont = False
        Me.lblAffCout2.StylePriority.UseTextAlignment = False
        '
        'lblAffGT
        '
        Me.lblAffGT.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblAffGT, "lblAffGT")
        Me.lblAffGT.Name = "lblAffGT"
        Me.lblAffGT.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffGT.StylePriority.UseBorders = False
        Me.lblAffGT.StylePriority.UseFont = False
        '
        'lblAffDEP
        '
        Me.lblAffDEP.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblAffDEP, "lblAffDEP")
        Me.lblAffDEP.Name = "lblAffDEP"
        Me.lblAffDEP.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffDEP.StylePriority.UseBorders = False
        Me.lblAffDEP.StylePriority.UseFont = False
        '
        'lblAffMDO
        '
        Me.lblAffMDO.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblAffMDO, "lblAffMDO")
        Me.lblAffMDO.Name = "lblAffMDO"
        Me.lblAffMDO.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffMDO.StylePriority.UseBorders = False
        Me.lblAffMDO.StylePriority.UseFont = False
        '
        'TopMarginBand1
        '
        resources.ApplyResources(Me.TopMarginBand1, "TopMarginBand1")
        Me.TopMarginBand1.Name = "TopMarginBand1"
        '
        'BottomMarginBand1
        '
        resources.ApplyResources(Me.BottomMarginBand1, "BottomMarginBand1")
        Me.BottomMarginBand1.Name = "BottomMarginBand1"
        '
        'DetailReport_MDOSansDetail
        '
        Me.DetailReport_MDOSansDetail.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail3, Me.ReportHeader1, Me.ReportFooter})
        Me.DetailReport_MDOSansDetail.Level = 1
        Me.DetailReport_MDOSansDetail.Name = "DetailReport_MDOSansDetail"
        Me.DetailReport_MDOSansDetail.PrintOnEmptyDataSource = False
        '
        'Detail3
        '
        Me.Detail3.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblFactureMDOSansDetail, Me.lblFacturableMDOSansDetail, Me.lblCoutMDOSansDetail, Me.XrLabel36, Me.XrLabel35, Me.XrLabel34, Me.XrLabel32, Me.XrLabel31, Me.XrLabel27, Me.XrLabel24})
        resources.ApplyResources(Me.Detail3, "Detail3")
        Me.Detail3.Name = "Detail3"
        '
        'lblFactureMDOSansDetail
        '
        Me.lblFactureMDOSansDetail.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_COMPILTEMPSPROJETS.MONTANTFACTURE")})
        resources.ApplyResources(Me.lblFactureMDOSansDetail, "lblFactureMDOSansDetail")
        Me.lblFactureMDOSansDetail.Name = "lblFactureMDOSansDetail"
        Me.lblFactureMDOSansDetail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFactureMDOSansDetail.StylePriority.UseTextAlignment = False
        '
        'DS_V_CompilTempsProjet1
        '
        Me.DS_V_CompilTempsProjet1.DataSetName = "DS_V_CompilTempsProjet"
        Me.DS_V_CompilTempsProjet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblFacturableMDOSansDetail
        '
        Me.lblFacturableMDOSansDetail.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_COMPILTEMPSPROJETS.ETVENDANT")})
        resources.ApplyResources(Me.lblFacturableMDOSansDetail, "lblFacturableMDOSansDetail")
        Me.lblFacturableMDOSansDetail.Name = "lblFacturableMDOSansDetail"
        Me.lblFacturableMDOSansDetail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFacturableMDOSansDetail.StylePriority.UseTextAlignment = False
        '
        'lblCoutMDOSansDetail
        '
        Me.lblCoutMDOSansDetail.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_COMPILTEMPSPROJETS.ETCOUT")})
        resources.ApplyResources(Me.lblCoutMDOSansDetail, "lblCoutMDOSansDetail")
        Me.lblCoutMDOSansDetail.Name = "lblCoutMDOSansDetail"
        Me.lblCoutMDOSansDetail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCoutMDOSansDetail.StylePriority.UseTextAlignment = False
        '
        'XrLabel36
        '
        Me.XrLabel36.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_COMPILTEMPSPROJETS.TEMPSAVECFACTEUR")})
        resources.ApplyResources(Me.XrLabel36, "XrLabel36")
        Me.XrLabel36.Name = "XrLabel36"
        Me.XrLabel36.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel36.StylePriority.UseTextAlignment = False
        '
        'XrLabel35
        '
        Me.XrLabel35.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_COMPILTEMPSPROJETS.TEMPSTRIPLE")})
        resources.ApplyResources(Me.XrLabel35, "XrLabel35")
        Me.XrLabel35.Name = "XrLabel35"
        Me.XrLabel35.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel35.StylePriority.UseTextAlignment = False
        '
        'XrLabel34
        '
        Me.XrLabel34.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_COMPILTEMPSPROJETS.TEMPSDOUBLE")})
        resources.ApplyResources(Me.XrLabel34, "XrLabel34")
        Me.XrLabel34.Name = "XrLabel34"
        Me.XrLabel34.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel34.StylePriority.UseTextAlignment = False
        '
        'XrLabel32
        '
        Me.XrLabel32.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_COMPILTEMPSPROJETS.TEMPSETDEMI")})
        resources.ApplyResources(Me.XrLabel32, "XrLabel32")
        Me.XrLabel32.Name = "XrLabel32"
        Me.XrLabel32.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel32.StylePriority.UseTextAlignment = False
        '
        'XrLabel31
        '
        Me.XrLabel31.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_COMPILTEMPSPROJETS.TEMPSSIMPLE")})
        resources.ApplyResources(Me.XrLabel31, "XrLabel31")
        Me.XrLabel31.Name = "XrLabel31"
        Me.XrLabel31.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel31.StylePriority.UseTextAlignment = False
        '
        'XrLabel27
        '
        Me.XrLabel27.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_COMPILTEMPSPROJETS.ETDUREEDIX")})
        resources.ApplyResources(Me.XrLabel27, "XrLabel27")
        Me.XrLabel27.Name = "XrLabel27"
        Me.XrLabel27.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel27.StylePriority.UseTextAlignment = False
        '
        'XrLabel24
        '
        Me.XrLabel24.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_COMPILTEMPSPROJETS.ACTIVITE")})
        resources.ApplyResources(Me.XrLabel24, "XrLabel24")
        Me.XrLabel24.Name = "XrLabel24"
        Me.XrLabel24.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblGroupeSansDetailMDO, Me.XrLabel18, Me.XrLabel14, Me.XrLabel10, Me.XrLabel9, Me.XrLabel6, Me.XrLine7, Me.XrLine6, Me.XrLabel7, Me.lblAffFacturableMDOSansDetail, Me.lblAffFactureMDOSansDetail, Me.lblAffCoutMDOSansDetail, Me.XrLabel4})
        resources.ApplyResources(Me.ReportHeader1, "ReportHeader1")
        Me.ReportHeader1.KeepTogether = True
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'lblGroupeSansDetailMDO
        '
        resources.ApplyResources(Me.lblGroupeSansDetailMDO, "lblGroupeSansDetailMDO")
        Me.lblGroupeSansDetailMDO.Name = "lblGroupeSansDetailMDO"
        Me.lblGroupeSansDetailMDO.StylePriority.UseFont = False
        Me.lblGroupeSansDetailMDO.StylePriority.UseForeColor = False
        Me.lblGroupeSansDetailMDO.StylePriority.UseTextAlignment = False
        '
        'XrLabel18
        '
        resources.ApplyResources(Me.XrLabel18, "XrLabel18")
        Me.XrLabel18.Name = "XrLabel18"
        Me.XrLabel18.StylePriority.UseFont = False
        Me.XrLabel18.StylePriority.UseForeColor = False
        Me.XrLabel18.StylePriority.UseTextAlignment = False
        '
        'XrLabel14
        '
        resources.ApplyResources(Me.XrLabel14, "XrLabel14")
        Me.XrLabel14.Name = "XrLabel14"
        Me.XrLabel14.StylePriority.UseFont = False
        Me.XrLabel14.StylePriority.UseForeColor = False
        Me.XrLabel14.StylePriority.UseTextAlignment = False
        '
        'XrLabel10
        '
        resources.ApplyResources(Me.XrLabel10, "XrLabel10")
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.StylePriority.UseFont = False
        Me.XrLabel10.StylePriority.UseForeColor = False
        Me.XrLabel10.StylePriority.UseTextAlignment = False
        '
        'XrLabel9
        '
        resources.ApplyResources(Me.XrLabel9, "XrLabel9")
        Me.XrLabel9.Name = "XrLabel9"
        Me.XrLabel9.StylePriority.UseFont = False
        Me.XrLabel9.StylePriority.UseForeColor = False
        Me.XrLabel9.StylePriority.UseTextAlignment = False
        '
        'XrLabel6
        '
        resources.ApplyResources(Me.XrLabel6, "XrLabel6")
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.StylePriority.UseForeColor = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        '
        'XrLine7
        '
        resources.ApplyResources(Me.XrLine7, "XrLine7")
        Me.XrLine7.Name = "XrLine7"
        '
        'XrLine6
        '
        resources.ApplyResources(Me.XrLine6, "XrLine6")
        Me.XrLine6.Name = "XrLine6"
        '
        'XrLabel7
        '
        resources.ApplyResources(Me.XrLabel7, "XrLabel7")
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.StylePriority.UseFont = False
        Me.XrLabel7.StylePriority.UseForeColor = False
        Me.XrLabel7.StylePriority.UseTextAlignment = False
        '
        'lblAffFacturableMDOSansDetail
        '
        resources.ApplyResources(Me.lblAffFacturableMDOSansDetail, "lblAffFacturableMDOSansDetail")
        Me.lblAffFacturableMDOSansDetail.Name = "lblAffFacturableMDOSansDetail"
        Me.lblAffFacturableMDOSansDetail.StylePriority.UseFont = False
        Me.lblAffFacturableMDOSansDetail.StylePriority.UseForeColor = False
        Me.lblAffFacturableMDOSansDetail.StylePriority.UseTextAlignment = False
        '
        'lblAffFactureMDOSansDetail
        '
        resources.ApplyResources(Me.lblAffFactureMDOSansDetail, "lblAffFactureMDOSansDetail")
        Me.lblAffFactureMDOSansDetail.Name = "lblAffFactureMDOSansDetail"
        Me.lblAffFactureMDOSansDetail.StylePriority.UseFont = False
        Me.lblAffFactureMDOSansDetail.StylePriority.UseForeColor = False
        Me.lblAffFactureMDOSansDetail.StylePriority.UseTextAlignment = False
        '
        'lblAffCoutMDOSansDetail
        '
        resources.ApplyResources(Me.lblAffCoutMDOSansDetail, "lblAffCoutMDOSansDetail")
        Me.lblAffCoutMDOSansDetail.Name = "lblAffCoutMDOSansDetail"
        Me.lblAffCoutMDOSansDetail.StylePriority.UseFont = False
        Me.lblAffCoutMDOSansDetail.StylePriority.UseForeColor = False
        Me.lblAffCoutMDOSansDetail.StylePriority.UseTextAlignment = False
        '
        'XrLabel4
        '
        resources.ApplyResources(Me.XrLabel4, "XrLabel4")
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.StyleName = "Title"
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseForeColor = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine12})
        resources.ApplyResources(Me.ReportFooter, "ReportFooter")
        Me.ReportFooter.Name = "ReportFooter"
        '
        'XrLine12
        '
        resources.ApplyResources(Me.XrLine12, "XrLine12")
        Me.XrLine12.Name = "XrLine12"
        '
        'DetailReport_MDO
        '
        Me.DetailReport_MDO.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail1, Me.GroupFooter1, Me.GroupHeader1, Me.ReportHeader})
        Me.DetailReport_MDO.DataAdapter = Me.V_COMPILTEMPSPROJETSTableAdapter
        Me.DetailReport_MDO.DataSource = Me.DS_V_CompilTempsProjet1
        Me.DetailReport_MDO.Level = 0
        Me.DetailReport_MDO.Name = "DetailReport_MDO"
        Me.DetailReport_MDO.PrintOnEmptyDataSource = False
        '
        'Detail1
        '
        Me.Detail1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel13, Me.XrLabel23, Me.XrLabel21, Me.lblFieldFacture, Me.lblFieldFacturable, Me.lblFieldCout, Me.XrLabel1, Me.XrLabel2, Me.XrLabel29, Me.XrLabel8, Me.XrLabel5, Me.XrLabel3})
        resources.ApplyResources(Me.Detail1, "Detail1")
        Me.Detail1.Name = "Detail1"
        '
        'XrLabel13
        '
        Me.XrLabel13.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETREFERENCE")})
        resources.ApplyResources(Me.XrLabel13, "XrLabel13")
        Me.XrLabel13.Name = "XrLabel13"
        Me.XrLabel13.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel13.StylePriority.UseTextAlignment = False
        '
        'XrLabel23
        '
        Me.XrLabel23.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETFACTEURTEMPS", "{0:n2}")})
        resources.ApplyResources(Me.XrLabel23, "XrLabel23")
        Me.XrLabel23.Name = "XrLabel23"
        Me.XrLabel23.StylePriority.UseTextAlignment = False
        '
        'XrLabel21
        '
        Me.XrLabel21.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETDUREE", "{0:HH:mm}")})
        resources.ApplyResources(Me.XrLabel21, "XrLabel21")
        Me.XrLabel21.Name = "XrLabel21"
        Me.XrLabel21.StylePriority.UseTextAlignment = False
        '
        'lblFieldFacture
        '
        Me.lblFieldFacture.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.MONTANTFACTURE", "{0:c}")})
        resources.ApplyResources(Me.lblFieldFacture, "lblFieldFacture")
        Me.lblFieldFacture.Name = "lblFieldFacture"
        Me.lblFieldFacture.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFieldFacture.StylePriority.UseTextAlignment = False
        '
        'lblFieldFacturable
        '
        Me.lblFieldFacturable.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETVENDANT", "{0:c}")})
        resources.ApplyResources(Me.lblFieldFacturable, "lblFieldFacturable")
        Me.lblFieldFacturable.Name = "lblFieldFacturable"
        Me.lblFieldFacturable.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFieldFacturable.StylePriority.UseTextAlignment = False
        '
        'lblFieldCout
        '
        Me.lblFieldCout.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETCOUT", "{0:c}")})
        resources.ApplyResources(Me.lblFieldCout, "lblFieldCout")
        Me.lblFieldCout.Name = "lblFieldCout"
        Me.lblFieldCout.StylePriority.UseTextAlignment = False
        '
        'XrLabel1
        '
        Me.XrLabel1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.EMNOEMPL")})
        resources.ApplyResources(Me.XrLabel1, "XrLabel1")
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        '
        'XrLabel2
        '
        Me.XrLabel2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ACTIVITE")})
        resources.ApplyResources(Me.XrLabel2, "XrLabel2")
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel29
        '
        Me.XrLabel29.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.SDATEJOUR", "{0:d}")})
        resources.ApplyResources(Me.XrLabel29, "XrLabel29")
        Me.XrLabel29.Name = "XrLabel29"
        '
        'XrLabel8
        '
        Me.XrLabel8.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETFIN", "{0:HH:mm}")})
        resources.ApplyResources(Me.XrLabel8, "XrLabel8")
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.StylePriority.UseTextAlignment = False
        '
        'XrLabel5
        '
        Me.XrLabel5.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETDEBUT", "{0:HH:mm}")})
        resources.ApplyResources(Me.XrLabel5, "XrLabel5")
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.StylePriority.UseTextAlignment = False
        '
        'XrLabel3
        '
        Me.XrLabel3.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.NOMCOMPLET")})
        resources.ApplyResources(Me.XrLabel3, "XrLabel3")
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine4, Me.lblAffSousTotal, Me.lblSumCout, Me.lblSumFacture, Me.lblSumFacturable, Me.XrPanel1})
        Me.GroupFooter1.GroupUnion = DevExpress.XtraReports.UI.GroupFooterUnion.WithLastDetail
        resources.ApplyResources(Me.GroupFooter1, "GroupFooter1")
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'XrLine4
        '
        resources.ApplyResources(Me.XrLine4, "XrLine4")
        Me.XrLine4.Name = "XrLine4"
        Me.XrLine4.StylePriority.UseForeColor = False
        '
        'lblAffSousTotal
        '
        resources.ApplyResources(Me.lblAffSousTotal, "lblAffSousTotal")
        Me.lblAffSousTotal.Name = "lblAffSousTotal"
        Me.lblAffSousTotal.StylePriority.UseFont = False
        '
        'lblSumCout
        '
        Me.lblSumCout.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETCOUT")})
        resources.ApplyResources(Me.lblSumCout, "lblSumCout")
        Me.lblSumCout.Name = "lblSumCout"
        Me.lblSumCout.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumCout.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary1, "XrSummary1")
        XrSummary1.Func = DevExpress.XtraReports.UI.SummaryFunc.RunningSum
        XrSummary1.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.lblSumCout.Summary = XrSummary1
        '
        'lblSumFacture
        '
        Me.lblSumFacture.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.MONTANTFACTURE")})
        resources.ApplyResources(Me.lblSumFacture, "lblSumFacture")
        Me.lblSumFacture.Name = "lblSumFacture"
        Me.lblSumFacture.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumFacture.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary2, "XrSummary2")
        XrSummary2.Func = DevExpress.XtraReports.UI.SummaryFunc.RunningSum
        XrSummary2.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.lblSumFacture.Summary = XrSummary2
        '
        'lblSumFacturable
        '
        Me.lblSumFacturable.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETVENDANT")})
        resources.ApplyResources(Me.lblSumFacturable, "lblSumFacturable")
        Me.lblSumFacturable.Name = "lblSumFacturable"
        Me.lblSumFacturable.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumFacturable.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary3, "XrSummary3")
        XrSummary3.Func = DevExpress.XtraReports.UI.SummaryFunc.RunningSum
        XrSummary3.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.lblSumFacturable.Summary = XrSummary3
        '
        'XrPanel1
        '
        Me.XrPanel1.Borders = CType(15, DevExpress.XtraPrinting.BorderSide)
        Me.XrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblTempsTotalAvecFacteur, Me.XrLabel26, Me.XrLabel25, Me.lblTempsTotalTravaille, Me.XrLabel20, Me.lblTempsDouble, Me.lblTempsTriple, Me.XrLabel19, Me.lblTempsEtDemi, Me.XrLabel12, Me.XrLabel33, Me.lblTempsSimple})
        resources.ApplyResources(Me.XrPanel1, "XrPanel1")
        Me.XrPanel1.Name = "XrPanel1"
        Me.XrPanel1.StylePriority.UseBorders = False
        '
        'lblTempsTotalAvecFacteur
        '
        Me.lblTempsTotalAvecFacteur.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblTempsTotalAvecFacteur, "lblTempsTotalAvecFacteur")
        Me.lblTempsTotalAvecFacteur.Name = "lblTempsTotalAvecFacteur"
        Me.lblTempsTotalAvecFacteur.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTempsTotalAvecFacteur.StylePriority.UseBorders = False
        Me.lblTempsTotalAvecFacteur.StylePriority.UseFont = False
        '
        'XrLabel26
        '
        Me.XrLabel26.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.TEMPSAVECFACTEUR", "{0:C2}")})
        resources.ApplyResources(Me.XrLabel26, "XrLabel26")
        Me.XrLabel26.Name = "XrLabel26"
        Me.XrLabel26.StyleName = "FieldCaption"
        Me.XrLabel26.StylePriority.UseFont = False
        Me.XrLabel26.StylePriority.UseForeColor = False
        Me.XrLabel26.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary4, "XrSummary4")
        XrSummary4.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.XrLabel26.Summary = XrSummary4
        '
        'XrLabel25
        '
        Me.XrLabel25.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETDUREEDIX", "{0:C2}")})
        resources.ApplyResources(Me.XrLabel25, "XrLabel25")
        Me.XrLabel25.Name = "XrLabel25"
        Me.XrLabel25.StyleName = "FieldCaption"
        Me.XrLabel25.StylePriority.UseFont = False
        Me.XrLabel25.StylePriority.UseForeColor = False
        Me.XrLabel25.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary5, "XrSummary5")
        XrSummary5.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.XrLabel25.Summary = XrSummary5
        '
        'lblTempsTotalTravaille
        '
        Me.lblTempsTotalTravaille.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblTempsTotalTravaille, "lblTempsTotalTravaille")
        Me.lblTempsTotalTravaille.Name = "lblTempsTotalTravaille"
        Me.lblTempsTotalTravaille.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTempsTotalTravaille.StylePriority.UseBorders = False
        Me.lblTempsTotalTravaille.StylePriority.UseFont = False
        '
        'XrLabel20
        '
        Me.XrLabel20.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.TEMPSDOUBLE", "{0:C2}")})
        resources.ApplyResources(Me.XrLabel20, "XrLabel20")
        Me.XrLabel20.Name = "XrLabel20"
        Me.XrLabel20.StyleName = "FieldCaption"
        Me.XrLabel20.StylePriority.UseFont = False
        Me.XrLabel20.StylePriority.UseForeColor = False
        Me.XrLabel20.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary6, "XrSummary6")
        XrSummary6.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.XrLabel20.Summary = XrSummary6
        '
        'lblTempsDouble
        '
        Me.lblTempsDouble.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblTempsDouble, "lblTempsDouble")
        Me.lblTempsDouble.Name = "lblTempsDouble"
        Me.lblTempsDouble.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTempsDouble.StylePriority.UseBorders = False
        Me.lblTempsDouble.StylePriority.UseFont = False
        '
        'lblTempsTriple
        '
        Me.lblTempsTriple.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblTempsTriple, "lblTempsTriple")
        Me.lblTempsTriple.Name = "lblTempsTriple"
        Me.lblTempsTriple.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTempsTriple.StylePriority.UseBorders = False
        Me.lblTempsTriple.StylePriority.UseFont = False
        '
        'XrLabel19
        '
        Me.XrLabel19.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.TEMPSTRIPLE", "{0:C2}")})
        resources.ApplyResources(Me.XrLabel19, "XrLabel19")
        Me.XrLabel19.Name = "XrLabel19"
        Me.XrLabel19.StyleName = "FieldCaption"
        Me.XrLabel19.StylePriority.UseFont = False
        Me.XrLabel19.StylePriority.UseForeColor = False
        Me.XrLabel19.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary7, "XrSummary7")
        XrSummary7.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.XrLabel19.Summary = XrSummary7
        '
        'lblTempsEtDemi
        '
        Me.lblTempsEtDemi.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblTempsEtDemi, "lblTempsEtDemi")
        Me.lblTempsEtDemi.Name = "lblTempsEtDemi"
        Me.lblTempsEtDemi.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTempsEtDemi.StylePriority.UseBorders = False
        Me.lblTempsEtDemi.StylePriority.UseFont = False
        '
        'XrLabel12
        '
        Me.XrLabel12.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.TEMPSETDEMI", "{0:C2}")})
        resources.ApplyResources(Me.XrLabel12, "XrLabel12")
        Me.XrLabel12.Name = "XrLabel12"
        Me.XrLabel12.StyleName = "FieldCaption"
        Me.XrLabel12.StylePriority.UseFont = False
        Me.XrLabel12.StylePriority.UseForeColor = False
        Me.XrLabel12.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary8, "XrSummary8")
        XrSummary8.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.XrLabel12.Summary = XrSummary8
        '
        'XrLabel33
        '
        Me.XrLabel33.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.TEMPSSIMPLE", "{0:C2}")})
        resources.ApplyResources(Me.XrLabel33, "XrLabel33")
        Me.XrLabel33.Name = "XrLabel33"
        Me.XrLabel33.StyleName = "FieldCaption"
        Me.XrLabel33.StylePriority.UseFont = False
        Me.XrLabel33.StylePriority.UseForeColor = False
        Me.XrLabel33.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary9, "XrSummary9")
        XrSummary9.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.XrLabel33.Summary = XrSummary9
        '
        'lblTempsSimple
        '
        Me.lblTempsSimple.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.lblTempsSimple, "lblTempsSimple")
        Me.lblTempsSimple.Name = "lblTempsSimple"
        Me.lblTempsSimple.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTempsSimple.StylePriority.UseBorders = False
        Me.lblTempsSimple.StylePriority.UseFont = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblAffFacture3, Me.lblFacturable, Me.lblFacture, Me.lblFin, Me.lblNoEmpl, Me.lblActivite, Me.lblRef, Me.lblEmploye, Me.lblCout, Me.XrLine1, Me.XrLine2, Me.lblDate, Me.lblDebut, Me.lblDuree, Me.lblFacteur, Me.lblGroupement2})
        Me.GroupHeader1.GroupUnion = DevExpress.XtraReports.UI.GroupUnion.WithFirstDetail
        resources.ApplyResources(Me.GroupHeader1, "GroupHeader1")
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblAffFacture3
        '
        resources.ApplyResources(Me.lblAffFacture3, "lblAffFacture3")
        Me.lblAffFacture3.Name = "lblAffFacture3"
        Me.lblAffFacture3.StylePriority.UseFont = False
        Me.lblAffFacture3.StylePriority.UseForeColor = False
        '
        'lblFacturable
        '
        resources.ApplyResources(Me.lblFacturable, "lblFacturable")
        Me.lblFacturable.Name = "lblFacturable"
        Me.lblFacturable.StylePriority.UseFont = False
        Me.lblFacturable.StylePriority.UseForeColor = False
        Me.lblFacturable.StylePriority.UseTextAlignment = False
        '
        'lblFacture
        '
        resources.ApplyResources(Me.lblFacture, "lblFacture")
        Me.lblFacture.Name = "lblFacture"
        Me.lblFacture.StylePriority.UseFont = False
        Me.lblFacture.StylePriority.UseForeColor = False
        Me.lblFacture.StylePriority.UseTextAlignment = False
        '
        'lblFin
        '
        resources.ApplyResources(Me.lblFin, "lblFin")
        Me.lblFin.Name = "lblFin"
        Me.lblFin.StylePriority.UseFont = False
        Me.lblFin.StylePriority.UseForeColor = False
        Me.lblFin.StylePriority.UseTextAlignment = False
        '
        'lblNoEmpl
        '
        resources.ApplyResources(Me.lblNoEmpl, "lblNoEmpl")
        Me.lblNoEmpl.Name = "lblNoEmpl"
        Me.lblNoEmpl.StylePriority.UseFont = False
        Me.lblNoEmpl.StylePriority.UseForeColor = False
        Me.lblNoEmpl.StylePriority.UseTextAlignment = False
        '
        'lblActivite
        '
        resources.ApplyResources(Me.lblActivite, "lblActivite")
        Me.lblActivite.Name = "lblActivite"
        Me.lblActivite.StylePriority.UseFont = False
        Me.lblActivite.StylePriority.UseForeColor = False
        '
        'lblRef
        '
        resources.ApplyResources(Me.lblRef, "lblRef")
        Me.lblRef.Name = "lblRef"
        Me.lblRef.StylePriority.UseFont = False
        Me.lblRef.StylePriority.UseForeColor = False
        Me.lblRef.StylePriority.UseTextAlignment = False
        '
        'lblEmploye
        '
        resources.ApplyResources(Me.lblEmploye, "lblEmploye")
        Me.lblEmploye.Name = "lblEmploye"
        Me.lblEmploye.StylePriority.UseFont = False
        Me.lblEmploye.StylePriority.UseForeColor = False
        '
        'lblCout
        '
        resources.ApplyResources(Me.lblCout, "lblCout")
        Me.lblCout.Name = "lblCout"
        Me.lblCout.StylePriority.UseFont = False
        Me.lblCout.StylePriority.UseForeColor = False
        Me.lblCout.StylePriority.UseTextAlignment = False
        '
        'XrLine1
        '
        resources.ApplyResources(Me.XrLine1, "XrLine1")
        Me.XrLine1.Name = "XrLine1"
        '
        'XrLine2
        '
        resources.ApplyResources(Me.XrLine2, "XrLine2")
        Me.XrLine2.Name = "XrLine2"
        '
        'lblDate
        '
        resources.ApplyResources(Me.lblDate, "lblDate")
        Me.lblDate.Name = "lblDate"
        Me.lblDate.StylePriority.UseFont = False
        Me.lblDate.StylePriority.UseForeColor = False
        '
        'lblDebut
        '
        resources.ApplyResources(Me.lblDebut, "lblDebut")
        Me.lblDebut.Name = "lblDebut"
        Me.lblDebut.StylePriority.UseFont = False
        Me.lblDebut.StylePriority.UseForeColor = False
        Me.lblDebut.StylePriority.UseTextAlignment = False
        '
        'lblDuree
        '
        resources.ApplyResources(Me.lblDuree, "lblDuree")
        Me.lblDuree.Name = "lblDuree"
        Me.lblDuree.StylePriority.UseFont = False
        Me.lblDuree.StylePriority.UseForeColor = False
        Me.lblDuree.StylePriority.UseTextAlignment = False
        '
        'lblFacteur
        '
        resources.ApplyResources(Me.lblFacteur, "lblFacteur")
        Me.lblFacteur.Name = "lblFacteur"
        Me.lblFacteur.StylePriority.UseFont = False
        Me.lblFacteur.StylePriority.UseForeColor = False
        Me.lblFacteur.StylePriority.UseTextAlignment = False
        '
        'lblGroupement2
        '
        Me.lblGroupement2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ACTIVITE")})
        resources.ApplyResources(Me.lblGroupement2, "lblGroupement2")
        Me.lblGroupement2.Name = "lblGroupement2"
        Me.lblGroupement2.StyleName = "DataField"
        Me.lblGroupement2.StylePriority.UseFont = False
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblMDOTitre})
        resources.ApplyResources(Me.ReportHeader, "ReportHeader")
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblMDOTitre
        '
        resources.ApplyResources(Me.lblMDOTitre, "lblMDOTitre")
        Me.lblMDOTitre.Name = "lblMDOTitre"
        Me.lblMDOTitre.StyleName = "Title"
        Me.lblMDOTitre.StylePriority.UseFont = False
        Me.lblMDOTitre.StylePriority.UseForeColor = False
        Me.lblMDOTitre.StylePriority.UseTextAlignment = False
        '
        'V_COMPILTEMPSPROJETSTableAdapter
        '
        Me.V_COMPILTEMPSPROJETSTableAdapter.ClearBeforeFill = True
        '
        'DetailReport_DEP
        '
        Me.DetailReport_DEP.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail2, Me.GroupHeader2, Me.GroupFooter2, Me.ReportHeader2})
        Me.DetailReport_DEP.DataSource = Me.DS_V_CompilTempsProjet1
        Me.DetailReport_DEP.Level = 4
        Me.DetailReport_DEP.Name = "DetailReport_DEP"
        Me.DetailReport_DEP.PrintOnEmptyDataSource = False
        '
        'Detail2
        '
        Me.Detail2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblFieldDEPVendantUn, Me.lblFieldDEPCoutUn, Me.XrLabel22, Me.lblFieldDEPFacture, Me.lblFieldDEPFacturable, Me.lblFieldDEPCout, Me.XrLabel17, Me.XrLabel16, Me.XrLabel15})
        resources.ApplyResources(Me.Detail2, "Detail2")
        Me.Detail2.Name = "Detail2"
        '
        'lblFieldDEPVendantUn
        '
        Me.lblFieldDEPVendantUn.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.DEPVENDANTUN", "{0:c}")})
        resources.ApplyResources(Me.lblFieldDEPVendantUn, "lblFieldDEPVendantUn")
        Me.lblFieldDEPVendantUn.Name = "lblFieldDEPVendantUn"
        Me.lblFieldDEPVendantUn.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFieldDEPVendantUn.StylePriority.UseTextAlignment = False
        '
        'lblFieldDEPCoutUn
        '
        Me.lblFieldDEPCoutUn.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.DEPCOUTUN", "{0:c}")})
        resources.ApplyResources(Me.lblFieldDEPCoutUn, "lblFieldDEPCoutUn")
        Me.lblFieldDEPCoutUn.Name = "lblFieldDEPCoutUn"
        Me.lblFieldDEPCoutUn.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFieldDEPCoutUn.StylePriority.UseTextAlignment = False
        '
        'XrLabel22
        '
        Me.XrLabel22.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.DEPQTE", "{0:n}")})
        resources.ApplyResources(Me.XrLabel22, "XrLabel22")
        Me.XrLabel22.Name = "XrLabel22"
        Me.XrLabel22.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel22.StylePriority.UseTextAlignment = False
        '
        'lblFieldDEPFacture
        '
        Me.lblFieldDEPFacture.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.MONTANTFACTURE", "{0:c}")})
        resources.ApplyResources(Me.lblFieldDEPFacture, "lblFieldDEPFacture")
        Me.lblFieldDEPFacture.Name = "lblFieldDEPFacture"
        Me.lblFieldDEPFacture.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFieldDEPFacture.StylePriority.UseTextAlignment = False
        '
        'lblFieldDEPFacturable
        '
        Me.lblFieldDEPFacturable.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.DEPVENDANT", "{0:c}")})
        resources.ApplyResources(Me.lblFieldDEPFacturable, "lblFieldDEPFacturable")
        Me.lblFieldDEPFacturable.Name = "lblFieldDEPFacturable"
        Me.lblFieldDEPFacturable.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFieldDEPFacturable.StylePriority.UseTextAlignment = False
        '
        'lblFieldDEPCout
        '
        Me.lblFieldDEPCout.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.DEPMONTANT", "{0:c}")})
        resources.ApplyResources(Me.lblFieldDEPCout, "lblFieldDEPCout")
        Me.lblFieldDEPCout.Name = "lblFieldDEPCout"
        Me.lblFieldDEPCout.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFieldDEPCout.StylePriority.UseTextAlignment = False
        '
        'XrLabel17
        '
        Me.XrLabel17.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.DEPREFERENCE")})
        resources.ApplyResources(Me.XrLabel17, "XrLabel17")
        Me.XrLabel17.Name = "XrLabel17"
        Me.XrLabel17.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel17.StylePriority.UseTextAlignment = False
        '
        'XrLabel16
        '
        Me.XrLabel16.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.DEPDATE", "{0:d}")})
        resources.ApplyResources(Me.XrLabel16, "XrLabel16")
        Me.XrLabel16.Name = "XrLabel16"
        Me.XrLabel16.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel16.StylePriority.UseTextAlignment = False
        '
        'XrLabel15
        '
        Me.XrLabel15.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.DEPDESCRIPTION")})
        resources.ApplyResources(Me.XrLabel15, "XrLabel15")
        Me.XrLabel15.Name = "XrLabel15"
        Me.XrLabel15.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel15.StylePriority.UseTextAlignment = False
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblDEPVendantUn, Me.lblDEPCoutUn, Me.lblDEPQte, Me.lblGroupementDEP, Me.lblAffFactureDEP, Me.lblDEPNoRef, Me.lblDEPFacture, Me.lblDEPFacturable, Me.lblDEPDescription, Me.lblDEPCout, Me.lblDEPDate, Me.XrLine9, Me.XrLine10})
        resources.ApplyResources(Me.GroupHeader2, "GroupHeader2")
        Me.GroupHeader2.KeepTogether = True
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'lblDEPVendantUn
        '
        resources.ApplyResources(Me.lblDEPVendantUn, "lblDEPVendantUn")
        Me.lblDEPVendantUn.Name = "lblDEPVendantUn"
        Me.lblDEPVendantUn.StylePriority.UseFont = False
        Me.lblDEPVendantUn.StylePriority.UseForeColor = False
        Me.lblDEPVendantUn.StylePriority.UseTextAlignment = False
        '
        'lblDEPCoutUn
        '
        resources.ApplyResources(Me.lblDEPCoutUn, "lblDEPCoutUn")
        Me.lblDEPCoutUn.Name = "lblDEPCoutUn"
        Me.lblDEPCoutUn.StylePriority.UseFont = False
        Me.lblDEPCoutUn.StylePriority.UseForeColor = False
        Me.lblDEPCoutUn.StylePriority.UseTextAlignment = False
        '
        'lblDEPQte
        '
        resources.ApplyResources(Me.lblDEPQte, "lblDEPQte")
        Me.lblDEPQte.Name = "lblDEPQte"
        Me.lblDEPQte.StylePriority.UseFont = False
        Me.lblDEPQte.StylePriority.UseForeColor = False
        Me.lblDEPQte.StylePriority.UseTextAlignment = False
        '
        'lblGroupementDEP
        '
        Me.lblGroupementDEP.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.SDATEJOUR")})
        resources.ApplyResources(Me.lblGroupementDEP, "lblGroupementDEP")
        Me.lblGroupementDEP.Name = "lblGroupementDEP"
        Me.lblGroupementDEP.StyleName = "DataField"
        Me.lblGroupementDEP.StylePriority.UseFont = False
        '
        'lblAffFactureDEP
        '
        resources.ApplyResources(Me.lblAffFactureDEP, "lblAffFactureDEP")
        Me.lblAffFactureDEP.Name = "lblAffFactureDEP"
        Me.lblAffFactureDEP.StylePriority.UseFont = False
        Me.lblAffFactureDEP.StylePriority.UseForeColor = False
        '
        'lblDEPNoRef
        '
        resources.ApplyResources(Me.lblDEPNoRef, "lblDEPNoRef")
        Me.lblDEPNoRef.Name = "lblDEPNoRef"
        Me.lblDEPNoRef.StylePriority.UseFont = False
        Me.lblDEPNoRef.StylePriority.UseForeColor = False
        Me.lblDEPNoRef.StylePriority.UseTextAlignment = False
        '
        'lblDEPFacture
        '
        resources.ApplyResources(Me.lblDEPFacture, "lblDEPFacture")
        Me.lblDEPFacture.Name = "lblDEPFacture"
        Me.lblDEPFacture.StylePriority.UseFont = False
        Me.lblDEPFacture.StylePriority.UseForeColor = False
        Me.lblDEPFacture.StylePriority.UseTextAlignment = False
        '
        'lblDEPFacturable
        '
        resources.ApplyResources(Me.lblDEPFacturable, "lblDEPFacturable")
        Me.lblDEPFacturable.Name = "lblDEPFacturable"
        Me.lblDEPFacturable.StylePriority.UseFont = False
        Me.lblDEPFacturable.StylePriority.UseForeColor = False
        Me.lblDEPFacturable.StylePriority.UseTextAlignment = False
        '
        'lblDEPDescription
        '
        resources.ApplyResources(Me.lblDEPDescription, "lblDEPDescription")
        Me.lblDEPDescription.Name = "lblDEPDescription"
        Me.lblDEPDescription.StylePriority.UseFont = False
        Me.lblDEPDescription.StylePriority.UseForeColor = False
        '
        'lblDEPCout
        '
        resources.ApplyResources(Me.lblDEPCout, "lblDEPCout")
        Me.lblDEPCout.Name = "lblDEPCout"
        Me.lblDEPCout.StylePriority.UseFont = False
        Me.lblDEPCout.StylePriority.UseForeColor = False
        Me.lblDEPCout.StylePriority.UseTextAlignment = False
        '
        'lblDEPDate
        '
        resources.ApplyResources(Me.lblDEPDate, "lblDEPDate")
        Me.lblDEPDate.Name = "lblDEPDate"
        Me.lblDEPDate.StylePriority.UseFont = False
        Me.lblDEPDate.StylePriority.UseForeColor = False
        '
        'XrLine9
        '
        resources.ApplyResources(Me.XrLine9, "XrLine9")
        Me.XrLine9.Name = "XrLine9"
        Me.XrLine9.StylePriority.UseBorderColor = False
        Me.XrLine9.StylePriority.UseForeColor = False
        '
        'XrLine10
        '
        resources.ApplyResources(Me.XrLine10, "XrLine10")
        Me.XrLine10.Name = "XrLine10"
        Me.XrLine10.StylePriority.UseBorderColor = False
        Me.XrLine10.StylePriority.UseForeColor = False
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblSumDEPFacture, Me.XrLine11, Me.lblSumDEPFacturable, Me.lblDEPTotal, Me.lblSumDEPCout})
        resources.ApplyResources(Me.GroupFooter2, "GroupFooter2")
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'lblSumDEPFacture
        '
        Me.lblSumDEPFacture.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.MONTANTFACTURE")})
        resources.ApplyResources(Me.lblSumDEPFacture, "lblSumDEPFacture")
        Me.lblSumDEPFacture.Name = "lblSumDEPFacture"
        Me.lblSumDEPFacture.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumDEPFacture.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary10, "XrSummary10")
        XrSummary10.Func = DevExpress.XtraReports.UI.SummaryFunc.RunningSum
        XrSummary10.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.lblSumDEPFacture.Summary = XrSummary10
        '
        'XrLine11
        '
        resources.ApplyResources(Me.XrLine11, "XrLine11")
        Me.XrLine11.Name = "XrLine11"
        Me.XrLine11.StylePriority.UseForeColor = False
        '
        'lblSumDEPFacturable
        '
        Me.lblSumDEPFacturable.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.DEPVENDANT")})
        resources.ApplyResources(Me.lblSumDEPFacturable, "lblSumDEPFacturable")
        Me.lblSumDEPFacturable.Name = "lblSumDEPFacturable"
        Me.lblSumDEPFacturable.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumDEPFacturable.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary11, "XrSummary11")
        XrSummary11.Func = DevExpress.XtraReports.UI.SummaryFunc.RunningSum
        XrSummary11.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.lblSumDEPFacturable.Summary = XrSummary11
        '
        'lblDEPTotal
        '
        resources.ApplyResources(Me.lblDEPTotal, "lblDEPTotal")
        Me.lblDEPTotal.Name = "lblDEPTotal"
        Me.lblDEPTotal.StylePriority.UseFont = False
        '
        'lblSumDEPCout
        '
        Me.lblSumDEPCout.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.DEPMONTANT")})
        resources.ApplyResources(Me.lblSumDEPCout, "lblSumDEPCout")
        Me.lblSumDEPCout.Name = "lblSumDEPCout"
        Me.lblSumDEPCout.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumDEPCout.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary12, "XrSummary12")
        XrSummary12.Func = DevExpress.XtraReports.UI.SummaryFunc.RunningSum
        XrSummary12.Running = DevExpress.XtraReports.UI.SummaryRunning.Group
        Me.lblSumDEPCout.Summary = XrSummary12
        '
        'ReportHeader2
        '
        Me.ReportHeader2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblDEPTitre})
        resources.ApplyResources(Me.ReportHeader2, "ReportHeader2")
        Me.ReportHeader2.Name = "ReportHeader2"
        '
        'lblDEPTitre
        '
        resources.ApplyResources(Me.lblDEPTitre, "lblDEPTitre")
        Me.lblDEPTitre.Name = "lblDEPTitre"
        Me.lblDEPTitre.StyleName = "Title"
        Me.lblDEPTitre.StylePriority.UseFont = False
        Me.lblDEPTitre.StylePriority.UseForeColor = False
        Me.lblDEPTitre.StylePriority.UseTextAlignment = False
        '
        'V_COMPILTEMPSPROJETSAdapter1
        '
        Me.V_COMPILTEMPSPROJETSAdapter1.ClearBeforeFill = True
        '
        'DEPENSESTableAdapter
        '
        Me.DEPENSESTableAdapter.ClearBeforeFill = True
        '
        'DetailReport_DEPSansDetail
        '
        Me.DetailReport_DEPSansDetail.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail4, Me.ReportHeader3, Me.ReportFooter1})
        Me.DetailReport_DEPSansDetail.Level = 5
        Me.DetailReport_DEPSansDetail.Name = "DetailReport_DEPSansDetail"
        Me.DetailReport_DEPSansDetail.PrintOnEmptyDataSource = False
        '
        'Detail4
        '
        Me.Detail4.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel38, Me.lblCoutDEPSansDetail, Me.lblFacturableDEPSansDetail, Me.lblFactureDEPSansDetail})
        resources.ApplyResources(Me.Detail4, "Detail4")
        Me.Detail4.Name = "Detail4"
        '
        'XrLabel38
        '
        Me.XrLabel38.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_DEPENSES.AFFFACTURE")})
        resources.ApplyResources(Me.XrLabel38, "XrLabel38")
        Me.XrLabel38.Name = "XrLabel38"
        Me.XrLabel38.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'lblCoutDEPSansDetail
        '
        Me.lblCoutDEPSansDetail.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.DEPMONTANT", "{0:c}")})
        resources.ApplyResources(Me.lblCoutDEPSansDetail, "lblCoutDEPSansDetail")
        Me.lblCoutDEPSansDetail.Name = "lblCoutDEPSansDetail"
        Me.lblCoutDEPSansDetail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCoutDEPSansDetail.StylePriority.UseTextAlignment = False
        '
        'lblFacturableDEPSansDetail
        '
        Me.lblFacturableDEPSansDetail.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.DEPVENDANT", "{0:c}")})
        resources.ApplyResources(Me.lblFacturableDEPSansDetail, "lblFacturableDEPSansDetail")
        Me.lblFacturableDEPSansDetail.Name = "lblFacturableDEPSansDetail"
        Me.lblFacturableDEPSansDetail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFacturableDEPSansDetail.StylePriority.UseTextAlignment = False
        '
        'lblFactureDEPSansDetail
        '
        Me.lblFactureDEPSansDetail.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.MONTANTFACTURE", "{0:c}")})
        resources.ApplyResources(Me.lblFactureDEPSansDetail, "lblFactureDEPSansDetail")
        Me.lblFactureDEPSansDetail.Name = "lblFactureDEPSansDetail"
        Me.lblFactureDEPSansDetail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFactureDEPSansDetail.StylePriority.UseTextAlignment = False
        '
        'ReportHeader3
        '
        Me.ReportHeader3.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblAffFacturableDEPSansDetail, Me.lblGroupeFactureSansDetail, Me.lblAffFactureDEPSansDetail, Me.XrLine14, Me.XrLine13, Me.lblAffCoutDEPSansDetail, Me.XrLabel37})
        resources.ApplyResources(Me.ReportHeader3, "ReportHeader3")
        Me.ReportHeader3.Name = "ReportHeader3"
        '
        'lblAffFacturableDEPSansDetail
        '
        resources.ApplyResources(Me.lblAffFacturableDEPSansDetail, "lblAffFacturableDEPSansDetail")
        Me.lblAffFacturableDEPSansDetail.Name = "lblAffFacturableDEPSansDetail"
        Me.lblAffFacturableDEPSansDetail.StylePriority.UseFont = False
        Me.lblAffFacturableDEPSansDetail.StylePriority.UseForeColor = False
        Me.lblAffFacturableDEPSansDetail.StylePriority.UseTextAlignment = False
        '
        'lblGroupeFactureSansDetail
        '
        resources.ApplyResources(Me.lblGroupeFactureSansDetail, "lblGroupeFactureSansDetail")
        Me.lblGroupeFactureSansDetail.Name = "lblGroupeFactureSansDetail"
        Me.lblGroupeFactureSansDetail.StylePriority.UseFont = False
        Me.lblGroupeFactureSansDetail.StylePriority.UseForeColor = False
        '
        'lblAffFactureDEPSansDetail
        '
        resources.ApplyResources(Me.lblAffFactureDEPSansDetail, "lblAffFactureDEPSansDetail")
        Me.lblAffFactureDEPSansDetail.Name = "lblAffFactureDEPSansDetail"
        Me.lblAffFactureDEPSansDetail.StylePriority.UseFont = False
        Me.lblAffFactureDEPSansDetail.StylePriority.UseForeColor = False
        Me.lblAffFactureDEPSansDetail.StylePriority.UseTextAlignment = False
        '
        'XrLine14
        '
        resources.ApplyResources(Me.XrLine14, "XrLine14")
        Me.XrLine14.Name = "XrLine14"
        Me.XrLine14.StylePriority.UseBorderColor = False
        Me.XrLine14.StylePriority.UseForeColor = False
        '
        'XrLine13
        '
        resources.ApplyResources(Me.XrLine13, "XrLine13")
        Me.XrLine13.Name = "XrLine13"
        Me.XrLine13.StylePriority.UseBorderColor = False
        Me.XrLine13.StylePriority.UseForeColor = False
        '
        'lblAffCoutDEPSansDetail
        '
        resources.ApplyResources(Me.lblAffCoutDEPSansDetail, "lblAffCoutDEPSansDetail")
        Me.lblAffCoutDEPSansDetail.Name = "lblAffCoutDEPSansDetail"
        Me.lblAffCoutDEPSansDetail.StylePriority.UseFont = False
        Me.lblAffCoutDEPSansDetail.StylePriority.UseForeColor = False
        Me.lblAffCoutDEPSansDetail.StylePriority.UseTextAlignment = False
        '
        'XrLabel37
        '
        resources.ApplyResources(Me.XrLabel37, "XrLabel37")
        Me.XrLabel37.Name = "XrLabel37"
        Me.XrLabel37.StyleName = "Title"
        Me.XrLabel37.StylePriority.UseFont = False
        Me.XrLabel37.StylePriority.UseForeColor = False
        Me.XrLabel37.StylePriority.UseTextAlignment = False
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine15})
        resources.ApplyResources(Me.ReportFooter1, "ReportFooter1")
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'XrLine15
        '
        resources.ApplyResources(Me.XrLine15, "XrLine15")
        Me.XrLine15.Name = "XrLine15"
        '
        'DetailReport_PIECES
        '
        Me.DetailReport_PIECES.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail5, Me.ReportHeader4, Me.ReportFooter2})
        Me.DetailReport_PIECES.DataSource = Me.DS_V_CompilTempsProjet1
        Me.DetailReport_PIECES.Level = 2
        Me.DetailReport_PIECES.Name = "DetailReport_PIECES"
        Me.DetailReport_PIECES.PrintOnEmptyDataSource = False
        '
        'Detail5
        '
        Me.Detail5.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel54, Me.XrLabel43, Me.lblFieldPIECESFacturable, Me.lblFieldPIECESVendantUn, Me.lblFieldPIECESFacture, Me.lblFieldPIECESCout, Me.XrLabel42, Me.lblFieldPIECESCoutUn})
        resources.ApplyResources(Me.Detail5, "Detail5")
        Me.Detail5.Name = "Detail5"
        '
        'XrLabel54
        '
        Me.XrLabel54.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_PIECESPROJETS.PIECEAULONG")})
        resources.ApplyResources(Me.XrLabel54, "XrLabel54")
        Me.XrLabel54.Name = "XrLabel54"
        Me.XrLabel54.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel43
        '
        Me.XrLabel43.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_PIECESPROJETS.QTEFINALE", "{0:n}")})
        resources.ApplyResources(Me.XrLabel43, "XrLabel43")
        Me.XrLabel43.Name = "XrLabel43"
        Me.XrLabel43.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel43.StylePriority.UseTextAlignment = False
        '
        'lblFieldPIECESFacturable
        '
        Me.lblFieldPIECESFacturable.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_PIECESPROJETS.VENDANTTOTAL", "{0:c}")})
        resources.ApplyResources(Me.lblFieldPIECESFacturable, "lblFieldPIECESFacturable")
        Me.lblFieldPIECESFacturable.Name = "lblFieldPIECESFacturable"
        Me.lblFieldPIECESFacturable.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFieldPIECESFacturable.StylePriority.UseTextAlignment = False
        '
        'lblFieldPIECESVendantUn
        '
        Me.lblFieldPIECESVendantUn.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_PIECESPROJETS.PIPVENDANTUN", "{0:c}")})
        resources.ApplyResources(Me.lblFieldPIECESVendantUn, "lblFieldPIECESVendantUn")
        Me.lblFieldPIECESVendantUn.Name = "lblFieldPIECESVendantUn"
        Me.lblFieldPIECESVendantUn.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFieldPIECESVendantUn.StylePriority.UseTextAlignment = False
        '
        'lblFieldPIECESFacture
        '
        Me.lblFieldPIECESFacture.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_PIECESPROJETS.MONTANTFACTURE", "{0:c}")})
        resources.ApplyResources(Me.lblFieldPIECESFacture, "lblFieldPIECESFacture")
        Me.lblFieldPIECESFacture.Name = "lblFieldPIECESFacture"
        Me.lblFieldPIECESFacture.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFieldPIECESFacture.StylePriority.UseTextAlignment = False
        '
        'lblFieldPIECESCout
        '
        Me.lblFieldPIECESCout.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_PIECESPROJETS.COUTTOTAL", "{0:c}")})
        resources.ApplyResources(Me.lblFieldPIECESCout, "lblFieldPIECESCout")
        Me.lblFieldPIECESCout.Name = "lblFieldPIECESCout"
        Me.lblFieldPIECESCout.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFieldPIECESCout.StylePriority.UseTextAlignment = False
        '
        'XrLabel42
        '
        Me.XrLabel42.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_PIECESPROJETS.PIPQTEPREVUE", "{0:n}")})
        resources.ApplyResources(Me.XrLabel42, "XrLabel42")
        Me.XrLabel42.Name = "XrLabel42"
        Me.XrLabel42.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel42.StylePriority.UseTextAlignment = False
        '
        'lblFieldPIECESCoutUn
        '
        Me.lblFieldPIECESCoutUn.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_PIECESPROJETS.PIPCOUTUN", "{0:c}")})
        resources.ApplyResources(Me.lblFieldPIECESCoutUn, "lblFieldPIECESCoutUn")
        Me.lblFieldPIECESCoutUn.Name = "lblFieldPIECESCoutUn"
        Me.lblFieldPIECESCoutUn.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFieldPIECESCoutUn.StylePriority.UseTextAlignment = False
        '
        'ReportHeader4
        '
        Me.ReportHeader4.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel47, Me.XrLabel11, Me.lblPIECESCout, Me.XrLabel39, Me.XrLabel28, Me.XrLine16, Me.XrLine17, Me.lblPIECESFacturable, Me.lblPIECESCoutUn, Me.lblPIECESVendantUn, Me.lblPIECESFacture})
        resources.ApplyResources(Me.ReportHeader4, "ReportHeader4")
        Me.ReportHeader4.Name = "ReportHeader4"
        '
        'XrLabel47
        '
        resources.ApplyResources(Me.XrLabel47, "XrLabel47")
        Me.XrLabel47.Name = "XrLabel47"
        Me.XrLabel47.StylePriority.UseFont = False
        Me.XrLabel47.StylePriority.UseForeColor = False
        Me.XrLabel47.StylePriority.UseTextAlignment = False
        '
        'XrLabel11
        '
        resources.ApplyResources(Me.XrLabel11, "XrLabel11")
        Me.XrLabel11.Name = "XrLabel11"
        Me.XrLabel11.StyleName = "Title"
        Me.XrLabel11.StylePriority.UseFont = False
        Me.XrLabel11.StylePriority.UseForeColor = False
        Me.XrLabel11.StylePriority.UseTextAlignment = False
        '
        'lblPIECESCout
        '
        resources.ApplyResources(Me.lblPIECESCout, "lblPIECESCout")
        Me.lblPIECESCout.Name = "lblPIECESCout"
        Me.lblPIECESCout.StylePriority.UseFont = False
        Me.lblPIECESCout.StylePriority.UseForeColor = False
        Me.lblPIECESCout.StylePriority.UseTextAlignment = False
        '
        'XrLabel39
        '
        resources.ApplyResources(Me.XrLabel39, "XrLabel39")
        Me.XrLabel39.Name = "XrLabel39"
        Me.XrLabel39.StylePriority.UseFont = False
        Me.XrLabel39.StylePriority.UseForeColor = False
        '
        'XrLabel28
        '
        resources.ApplyResources(Me.XrLabel28, "XrLabel28")
        Me.XrLabel28.Name = "XrLabel28"
        Me.XrLabel28.StylePriority.UseFont = False
        Me.XrLabel28.StylePriority.UseForeColor = False
        Me.XrLabel28.StylePriority.UseTextAlignment = False
        '
        'XrLine16
        '
        resources.ApplyResources(Me.XrLine16, "XrLine16")
        Me.XrLine16.Name = "XrLine16"
        Me.XrLine16.StylePriority.UseBorderColor = False
        Me.XrLine16.StylePriority.UseForeColor = False
        '
        'XrLine17
        '
        resources.ApplyResources(Me.XrLine17, "XrLine17")
        Me.XrLine17.Name = "XrLine17"
        Me.XrLine17.StylePriority.UseBorderColor = False
        Me.XrLine17.StylePriority.UseForeColor = False
        '
        'lblPIECESFacturable
        '
        resources.ApplyResources(Me.lblPIECESFacturable, "lblPIECESFacturable")
        Me.lblPIECESFacturable.Name = "lblPIECESFacturable"
        Me.lblPIECESFacturable.StylePriority.UseFont = False
        Me.lblPIECESFacturable.StylePriority.UseForeColor = False
        Me.lblPIECESFacturable.StylePriority.UseTextAlignment = False
        '
        'lblPIECESCoutUn
        '
        resources.ApplyResources(Me.lblPIECESCoutUn, "lblPIECESCoutUn")
        Me.lblPIECESCoutUn.Name = "lblPIECESCoutUn"
        Me.lblPIECESCoutUn.StylePriority.UseFont = False
        Me.lblPIECESCoutUn.StylePriority.UseForeColor = False
        Me.lblPIECESCoutUn.StylePriority.UseTextAlignment = False
        '
        'lblPIECESVendantUn
        '
        resources.ApplyResources(Me.lblPIECESVendantUn, "lblPIECESVendantUn")
        Me.lblPIECESVendantUn.Name = "lblPIECESVendantUn"
        Me.lblPIECESVendantUn.StylePriority.UseFont = False
        Me.lblPIECESVendantUn.StylePriority.UseForeColor = False
        Me.lblPIECESVendantUn.StylePriority.UseTextAlignment = False
        '
        'lblPIECESFacture
        '
        resources.ApplyResources(Me.lblPIECESFacture, "lblPIECESFacture")
        Me.lblPIECESFacture.Name = "lblPIECESFacture"
        Me.lblPIECESFacture.StylePriority.UseFont = False
        Me.lblPIECESFacture.StylePriority.UseForeColor = False
        Me.lblPIECESFacture.StylePriority.UseTextAlignment = False
        '
        'ReportFooter2
        '
        Me.ReportFooter2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine20, Me.lblSumPIECESFacture, Me.lblSumPIECESFacturable, Me.lblSumPIECESCout, Me.lblPIECESTotal})
        resources.ApplyResources(Me.ReportFooter2, "ReportFooter2")
        Me.ReportFooter2.Name = "ReportFooter2"
        '
        'XrLine20
        '
        resources.ApplyResources(Me.XrLine20, "XrLine20")
        Me.XrLine20.Name = "XrLine20"
        Me.XrLine20.StylePriority.UseForeColor = False
        '
        'lblSumPIECESFacture
        '
        Me.lblSumPIECESFacture.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_PIECESPROJETS.MONTANTFACTURE")})
        resources.ApplyResources(Me.lblSumPIECESFacture, "lblSumPIECESFacture")
        Me.lblSumPIECESFacture.Name = "lblSumPIECESFacture"
        Me.lblSumPIECESFacture.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumPIECESFacture.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary13, "XrSummary13")
        XrSummary13.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblSumPIECESFacture.Summary = XrSummary13
        '
        'lblSumPIECESFacturable
        '
        Me.lblSumPIECESFacturable.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_PIECESPROJETS.VENDANTTOTAL")})
        resources.ApplyResources(Me.lblSumPIECESFacturable, "lblSumPIECESFacturable")
        Me.lblSumPIECESFacturable.Name = "lblSumPIECESFacturable"
        Me.lblSumPIECESFacturable.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumPIECESFacturable.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary14, "XrSummary14")
        XrSummary14.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblSumPIECESFacturable.Summary = XrSummary14
        '
        'lblSumPIECESCout
        '
        Me.lblSumPIECESCout.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_PIECESPROJETS.COUTTOTAL")})
        resources.ApplyResources(Me.lblSumPIECESCout, "lblSumPIECESCout")
        Me.lblSumPIECESCout.Name = "lblSumPIECESCout"
        Me.lblSumPIECESCout.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumPIECESCout.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary15, "XrSummary15")
        XrSummary15.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblSumPIECESCout.Summary = XrSummary15
        '
        'lblPIECESTotal
        '
        resources.ApplyResources(Me.lblPIECESTotal, "lblPIECESTotal")
        Me.lblPIECESTotal.Name = "lblPIECESTotal"
        Me.lblPIECESTotal.StylePriority.UseFont = False
        '
        'V_PIECESPROJETSTableAdapter
        '
        Me.V_PIECESPROJETSTableAdapter.ClearBeforeFill = True
        '
        'DetailReport_PIECESSansDetail
        '
        Me.DetailReport_PIECESSansDetail.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail6, Me.ReportHeader5, Me.ReportFooter3})
        Me.DetailReport_PIECESSansDetail.Level = 3
        Me.DetailReport_PIECESSansDetail.Name = "DetailReport_PIECESSansDetail"
        Me.DetailReport_PIECESSansDetail.PrintOnEmptyDataSource = False
        '
        'Detail6
        '
        Me.Detail6.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel62, Me.lblCoutPIECESSansDetail, Me.lblFacturePIECESSansDetail, Me.lblFacturablePIECESSansDetail})
        resources.ApplyResources(Me.Detail6, "Detail6")
        Me.Detail6.Name = "Detail6"
        '
        'XrLabel62
        '
        Me.XrLabel62.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.XrLabel62, "XrLabel62")
        Me.XrLabel62.Name = "XrLabel62"
        Me.XrLabel62.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel62.StylePriority.UseBorders = False
        Me.XrLabel62.StylePriority.UseFont = False
        '
        'lblCoutPIECESSansDetail
        '
        Me.lblCoutPIECESSansDetail.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_PIECESPROJETS.COUTTOTAL", "{0:c}")})
        resources.ApplyResources(Me.lblCoutPIECESSansDetail, "lblCoutPIECESSansDetail")
        Me.lblCoutPIECESSansDetail.Name = "lblCoutPIECESSansDetail"
        Me.lblCoutPIECESSansDetail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCoutPIECESSansDetail.StylePriority.UseTextAlignment = False
        '
        'lblFacturePIECESSansDetail
        '
        Me.lblFacturePIECESSansDetail.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_PIECESPROJETS.MONTANTFACTURE", "{0:c}")})
        resources.ApplyResources(Me.lblFacturePIECESSansDetail, "lblFacturePIECESSansDetail")
        Me.lblFacturePIECESSansDetail.Name = "lblFacturePIECESSansDetail"
        Me.lblFacturePIECESSansDetail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFacturePIECESSansDetail.StylePriority.UseTextAlignment = False
        '
        'lblFacturablePIECESSansDetail
        '
        Me.lblFacturablePIECESSansDetail.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_V_CompilTempsProjet1, "V_PIECESPROJETS.VENDANTTOTAL", "{0:c}")})
        resources.ApplyResources(Me.lblFacturablePIECESSansDetail, "lblFacturablePIECESSansDetail")
        Me.lblFacturablePIECESSansDetail.Name = "lblFacturablePIECESSansDetail"
        Me.lblFacturablePIECESSansDetail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFacturablePIECESSansDetail.StylePriority.UseTextAlignment = False
        '
        'ReportHeader5
        '
        Me.ReportHeader5.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblAffFacturePIECESSansDetail, Me.XrLabel56, Me.lblAffFacturablePIECESSansDetail, Me.XrLine19, Me.XrLabel46, Me.lblAffCoutPIECESSansDetail, Me.XrLine18})
        resources.ApplyResources(Me.ReportHeader5, "ReportHeader5")
        Me.ReportHeader5.Name = "ReportHeader5"
        '
        'lblAffFacturePIECESSansDetail
        '
        resources.ApplyResources(Me.lblAffFacturePIECESSansDetail, "lblAffFacturePIECESSansDetail")
        Me.lblAffFacturePIECESSansDetail.Name = "lblAffFacturePIECESSansDetail"
        Me.lblAffFacturePIECESSansDetail.StylePriority.UseFont = False
        Me.lblAffFacturePIECESSansDetail.StylePriority.UseForeColor = False
        Me.lblAffFacturePIECESSansDetail.StylePriority.UseTextAlignment = False
        '
        'XrLabel56
        '
        resources.ApplyResources(Me.XrLabel56, "XrLabel56")
        Me.XrLabel56.Name = "XrLabel56"
        Me.XrLabel56.StylePriority.UseFont = False
        Me.XrLabel56.StylePriority.UseForeColor = False
        '
        'lblAffFacturablePIECESSansDetail
        '
        resources.ApplyResources(Me.lblAffFacturablePIECESSansDetail, "lblAffFacturablePIECESSansDetail")
        Me.lblAffFacturablePIECESSansDetail.Name = "lblAffFacturablePIECESSansDetail"
        Me.lblAffFacturablePIECESSansDetail.StylePriority.UseFont = False
        Me.lblAffFacturablePIECESSansDetail.StylePriority.UseForeColor = False
        Me.lblAffFacturablePIECESSansDetail.StylePriority.UseTextAlignment = False
        '
        'XrLine19
        '
        resources.ApplyResources(Me.XrLine19, "XrLine19")
        Me.XrLine19.Name = "XrLine19"
        Me.XrLine19.StylePriority.UseBorderColor = False
        Me.XrLine19.StylePriority.UseForeColor = False
        '
        'XrLabel46
        '
        resources.ApplyResources(Me.XrLabel46, "XrLabel46")
        Me.XrLabel46.Name = "XrLabel46"
        Me.XrLabel46.StyleName = "Title"
        Me.XrLabel46.StylePriority.UseFont = False
        Me.XrLabel46.StylePriority.UseForeColor = False
        Me.XrLabel46.StylePriority.UseTextAlignment = False
        '
        'lblAffCoutPIECESSansDetail
        '
        resources.ApplyResources(Me.lblAffCoutPIECESSansDetail, "lblAffCoutPIECESSansDetail")
        Me.lblAffCoutPIECESSansDetail.Name = "lblAffCoutPIECESSansDetail"
        Me.lblAffCoutPIECESSansDetail.StylePriority.UseFont = False
        Me.lblAffCoutPIECESSansDetail.StylePriority.UseForeColor = False
        Me.lblAffCoutPIECESSansDetail.StylePriority.UseTextAlignment = False
        '
        'XrLine18
        '
        resources.ApplyResources(Me.XrLine18, "XrLine18")
        Me.XrLine18.Name = "XrLine18"
        Me.XrLine18.StylePriority.UseBorderColor = False
        Me.XrLine18.StylePriority.UseForeColor = False
        '
        'ReportFooter3
        '
        Me.ReportFooter3.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine21})
        resources.ApplyResources(Me.ReportFooter3, "ReportFooter3")
        Me.ReportFooter3.Name = "ReportFooter3"
        '
        'XrLine21
        '
        resources.ApplyResources(Me.XrLine21, "XrLine21")
        Me.XrLine21.Name = "XrLine21"
        '
        'XR_CompilTempsProjets
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageFooterBand1, Me.ReportHeaderBand1, Me.ReportFooterBand1, Me.TopMarginBand1, Me.BottomMarginBand1, Me.DetailReport_MDO, Me.DetailReport_DEP, Me.DetailReport_MDOSansDetail, Me.DetailReport_DEPSansDetail, Me.DetailReport_PIECES, Me.DetailReport_PIECESSansDetail})
        Me.ExportOptions.Csv.Separator = resources.GetString("XR_CompilTempsProjets.ExportOptions.Csv.Separator")
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(65, 65, 64, 70)
        Me.PageHeight = 850
        Me.PageWidth = 1100
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.Title, Me.FieldCaption, Me.PageInfo, Me.DataField})
        Me.Version = "10.2"
        CType(Me.DS_V_CompilTempsProjet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
