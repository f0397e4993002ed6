Partial Class XR_Facture
    Inherits DevExpress.XtraReports.UI.XtraReport

    'REMARQUE : la procédure suivante est requise par le Concepteur de rapports
    'Elle peut être modifiée à l'aide du Concepteur de rapports.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XR_Facture))
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary3 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary4 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary5 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary6 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary7 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary8 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary9 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary10 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary11 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary12 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary13 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary14 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.lblMCieCourriel = New DevExpress.XtraReports.UI.XRLabel
        Me.lblMCieWebsite = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine5 = New DevExpress.XtraReports.UI.XRLine
        Me.lblAffFARefInterne = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffFAPage = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffFARefClient = New DevExpress.XtraReports.UI.XRLabel
        Me.lblFARefInterne = New DevExpress.XtraReports.UI.XRLabel
        Me.lblFADate = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffFANumero = New DevExpress.XtraReports.UI.XRLabel
        Me.lblCLContact = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffFADate = New DevExpress.XtraReports.UI.XRLabel
        Me.lblFANumero = New DevExpress.XtraReports.UI.XRLabel
        Me.lblFARefClient = New DevExpress.XtraReports.UI.XRLabel
        Me.lblMCieFax = New DevExpress.XtraReports.UI.XRLabel
        Me.lblMCieTel = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine15 = New DevExpress.XtraReports.UI.XRLine
        Me.XrPageInfo2 = New DevExpress.XtraReports.UI.XRPageInfo
        Me.lblMCieCodePostal = New DevExpress.XtraReports.UI.XRLabel
        Me.lblFATerme = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffFATerme = New DevExpress.XtraReports.UI.XRLabel
        Me.lblMCieVilleProv = New DevExpress.XtraReports.UI.XRLabel
        Me.lblMCieAdresse = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffCLContact = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffCLVille = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffCLClient = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffCLTel1 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblCLTel1 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffFactureA = New DevExpress.XtraReports.UI.XRLabel
        Me.lblCLAdresse = New DevExpress.XtraReports.UI.XRLabel
        Me.lblCLNom = New DevExpress.XtraReports.UI.XRLabel
        Me.lblTitre = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffCLAdresse = New DevExpress.XtraReports.UI.XRLabel
        Me.lblMCieNom = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffCLTel2 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblCLTel2 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffCLFax = New DevExpress.XtraReports.UI.XRLabel
        Me.lblCLFax = New DevExpress.XtraReports.UI.XRLabel
        Me.lblCLProvEtat = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffCLCodePostal = New DevExpress.XtraReports.UI.XRLabel
        Me.lblCLVille = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffCLProvEtat = New DevExpress.XtraReports.UI.XRLabel
        Me.lblCLCodePostal = New DevExpress.XtraReports.UI.XRLabel
        Me.DetailReport_MDOSansGroupe = New DevExpress.XtraReports.UI.DetailReportBand
        Me.Detail1 = New DevExpress.XtraReports.UI.DetailBand
        Me.XrLabel13 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel12 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel11 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportHeader1 = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.XrLine2 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblSumMDO = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel14 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine3 = New DevExpress.XtraReports.UI.XRLine
        Me.DS_CompilTempsClient1 = New SelsaTor.DS_CompilTempsClient
        Me.V_COMPILTEMPSPROJETSTableAdapter = New SelsaTor.DS_CompilTempsClientTableAdapters.V_COMPILTEMPSPROJETSTableAdapter
        Me.ReportFooter1 = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.XrLine11 = New DevExpress.XtraReports.UI.XRLine
        Me.lblTaxe2 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblTotal = New DevExpress.XtraReports.UI.XRLabel
        Me.lblTaxe1 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel15 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAffSousTotal = New DevExpress.XtraReports.UI.XRLabel
        Me.lblSubTotal = New DevExpress.XtraReports.UI.XRLabel
        Me.lblFATaxe2 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblFATaxe1 = New DevExpress.XtraReports.UI.XRLabel
        Me.DetailReport_DEPSansGroupe = New DevExpress.XtraReports.UI.DetailReportBand
        Me.Detail2 = New DevExpress.XtraReports.UI.DetailBand
        Me.XrLine7 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel27 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel26 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel25 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel24 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel23 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel22 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel21 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportHeader2 = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.XrLabel19 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel18 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine6 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel20 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine4 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel17 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel16 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportFooter2 = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.XrLabel29 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblSumDEP = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel28 = New DevExpress.XtraReports.UI.XRLabel
        Me.DetailReport_AJUSansGroupe = New DevExpress.XtraReports.UI.DetailReportBand
        Me.Detail3 = New DevExpress.XtraReports.UI.DetailBand
        Me.XrLabel38 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel37 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel36 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel30 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportHeader3 = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.XrLine9 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel33 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel35 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel34 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel31 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine8 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel32 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportFooter3 = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.XrLabel40 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblSumAJU = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine10 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel39 = New DevExpress.XtraReports.UI.XRLabel
        Me.DetailReport_MDOSommaire = New DevExpress.XtraReports.UI.DetailReportBand
        Me.Detail4 = New DevExpress.XtraReports.UI.DetailBand
        Me.lblSumMDOSommaire = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel46 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel41 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportHeader4 = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.XrLabel57 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine13 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLine12 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel45 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel44 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblQte = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportFooter7 = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.XrLine21 = New DevExpress.XtraReports.UI.XRLine
        Me.DetailReport_DEPSommaire = New DevExpress.XtraReports.UI.DetailReportBand
        Me.Detail5 = New DevExpress.XtraReports.UI.DetailBand
        Me.lblSumDEPSommaire = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel50 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel49 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportHeader6 = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.XrLine14 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLine16 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel59 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel58 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel47 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel55 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportFooter6 = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.XrLine20 = New DevExpress.XtraReports.UI.XRLine
        Me.DetailReport_AJUSommaire = New DevExpress.XtraReports.UI.DetailReportBand
        Me.Detail6 = New DevExpress.XtraReports.UI.DetailBand
        Me.lblSumAJUSommaire = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel54 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel53 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportHeader7 = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.XrLabel64 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine17 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLine18 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel63 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel60 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel62 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportFooter5 = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.XrLine19 = New DevExpress.XtraReports.UI.XRLine
        Me.DetailReport_MDOAvecGroupe = New DevExpress.XtraReports.UI.DetailReportBand
        Me.Detail7 = New DevExpress.XtraReports.UI.DetailBand
        Me.XrLabel74 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel73 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel72 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel71 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportHeader5 = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.XrLabel69 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel67 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel68 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine23 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel65 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine22 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel66 = New DevExpress.XtraReports.UI.XRLabel
        Me.GroupHeader1 = New DevExpress.XtraReports.UI.GroupHeaderBand
        Me.lblGroupement2 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel70 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportFooter4 = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.lblSumMDOAvecGroupe = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel77 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine24 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel75 = New DevExpress.XtraReports.UI.XRLabel
        Me.DetailReport_PIECESSansGroupe = New DevExpress.XtraReports.UI.DetailReportBand
        Me.Detail8 = New DevExpress.XtraReports.UI.DetailBand
        Me.lblFieldVendantUn = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel81 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine27 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel83 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel78 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel76 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel80 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel79 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportHeader8 = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.XrLine26 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel52 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel61 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel56 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel48 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel43 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine25 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel51 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportFooter8 = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.XrLabel86 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblSumPIECES = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel84 = New DevExpress.XtraReports.UI.XRLabel
        Me.DetailReport_PIECESSommaire = New DevExpress.XtraReports.UI.DetailReportBand
        Me.Detail9 = New DevExpress.XtraReports.UI.DetailBand
        Me.lblSumPIECESSommaire = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel92 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel91 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportHeader9 = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.XrLabel90 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLine28 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLine29 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel87 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel88 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel89 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReportFooter9 = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.XrLine30 = New DevExpress.XtraReports.UI.XRLine
        CType(Me.DS_CompilTempsClient1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        resources.ApplyResources(Me.Detail, "Detail")
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        '
        'TopMargin
        '
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        resources.ApplyResources(Me.TopMargin, "TopMargin")
        '
        'BottomMargin
        '
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        resources.ApplyResources(Me.BottomMargin, "BottomMargin")
        '
        'ReportHeader
        '
        resources.ApplyResources(Me.ReportHeader, "ReportHeader")
        Me.ReportHeader.Name = "ReportHeader"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblMCieCourriel, Me.lblMCieWebsite, Me.XrLine5, Me.lblAffFARefInterne, Me.lblAffFAPage, Me.lblAffFARefClient, Me.lblFARefInterne, Me.lblFADate, Me.lblAffFANumero, Me.lblCLContact, Me.lblAffFADate, Me.lblFANumero, Me.lblFARefClient, Me.lblMCieFax, Me.lblMCieTel, Me.XrLine15, Me.XrPageInfo2, Me.lblMCieCodePostal, Me.lblFATerme, Me.lblAffFATerme, Me.lblMCieVilleProv, Me.lblMCieAdresse, Me.lblAffCLContact, Me.lblAffCLVille, Me.lblAffCLClient, Me.lblAffCLTel1, Me.lblCLTel1, Me.lblAffFactureA, Me.lblCLAdresse, Me.lblCLNom, Me.lblTitre, Me.lblAffCLAdresse, Me.lblMCieNom, Me.lblAffCLTel2, Me.lblCLTel2, Me.lblAffCLFax, Me.lblCLFax, Me.lblCLProvEtat, Me.lblAffCLCodePostal, Me.lblCLVille, Me.lblAffCLProvEtat, Me.lblCLCodePostal})
        resources.ApplyResources(Me.PageHeader, "PageHeader")
        Me.PageHeader.Name = "PageHeader"
        '
        'lblMCieCourriel
        '
        resources.ApplyResources(Me.lblMCieCourriel, "lblMCieCourriel")
        Me.lblMCieCourriel.Name = "lblMCieCourriel"
        Me.lblMCieCourriel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblMCieCourriel.StylePriority.UseFont = False
        Me.lblMCieCourriel.StylePriority.UseTextAlignment = False
        '
        'lblMCieWebsite
        '
        resources.ApplyResources(Me.lblMCieWebsite, "lblMCieWebsite")
        Me.lblMCieWebsite.Name = "lblMCieWebsite"
        Me.lblMCieWebsite.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblMCieWebsite.StylePriority.UseFont = False
        Me.lblMCieWebsite.StylePriority.UseTextAlignment = False
        '
        'XrLine5
        '
        Me.XrLine5.LineWidth = 2
        resources.ApplyResources(Me.XrLine5, "XrLine5")
        Me.XrLine5.Name = "XrLine5"
        '
        'lblAffFARefInterne
        '
        resources.ApplyResources(Me.lblAffFARefInterne, "lblAffFARefInterne")
        Me.lblAffFARefInterne.Name = "lblAffFARefInterne"
        Me.lblAffFARefInterne.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffFARefInterne.StylePriority.UseFont = False
        Me.lblAffFARefInterne.StylePriority.UseTextAlignment = False
        '
        'lblAffFAPage
        '
        resources.ApplyResources(Me.lblAffFAPage, "lblAffFAPage")
        Me.lblAffFAPage.Name = "lblAffFAPage"
        Me.lblAffFAPage.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffFAPage.StylePriority.UseFont = False
        Me.lblAffFAPage.StylePriority.UseTextAlignment = False
        '
        'lblAffFARefClient
        '
        resources.ApplyResources(Me.lblAffFARefClient, "lblAffFARefClient")
        Me.lblAffFARefClient.Name = "lblAffFARefClient"
        Me.lblAffFARefClient.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffFARefClient.StylePriority.UseFont = False
        Me.lblAffFARefClient.StylePriority.UseTextAlignment = False
        '
        'lblFARefInterne
        '
        resources.ApplyResources(Me.lblFARefInterne, "lblFARefInterne")
        Me.lblFARefInterne.Name = "lblFARefInterne"
        Me.lblFARefInterne.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFARefInterne.StylePriority.UseFont = False
        '
        'lblFADate
        '
        resources.ApplyResources(Me.lblFADate, "lblFADate")
        Me.lblFADate.Name = "lblFADate"
        Me.lblFADate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFADate.StylePriority.UseFont = False
        '
        'lblAffFANumero
        '
        resources.ApplyResources(Me.lblAffFANumero, "lblAffFANumero")
        Me.lblAffFANumero.Name = "lblAffFANumero"
        Me.lblAffFANumero.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffFANumero.StylePriority.UseFont = False
        Me.lblAffFANumero.StylePriority.UseTextAlignment = False
        '
        'lblCLContact
        '
        resources.ApplyResources(Me.lblCLContact, "lblCLContact")
        Me.lblCLContact.Name = "lblCLContact"
        Me.lblCLContact.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCLContact.StylePriority.UseFont = False
        '
        'lblAffFADate
        '
        resources.ApplyResources(Me.lblAffFADate, "lblAffFADate")
        Me.lblAffFADate.Name = "lblAffFADate"
        Me.lblAffFADate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffFADate.StylePriority.UseFont = False
        Me.lblAffFADate.StylePriority.UseTextAlignment = False
        '
        'lblFANumero
        '
        resources.ApplyResources(Me.lblFANumero, "lblFANumero")
        Me.lblFANumero.Name = "lblFANumero"
        Me.lblFANumero.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFANumero.StylePriority.UseFont = False
        '
        'lblFARefClient
        '
        resources.ApplyResources(Me.lblFARefClient, "lblFARefClient")
        Me.lblFARefClient.Name = "lblFARefClient"
        Me.lblFARefClient.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFARefClient.StylePriority.UseFont = False
        '
        'lblMCieFax
        '
        resources.ApplyResources(Me.lblMCieFax, "lblMCieFax")
        Me.lblMCieFax.Name = "lblMCieFax"
        Me.lblMCieFax.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblMCieFax.StylePriority.UseFont = False
        Me.lblMCieFax.StylePriority.UseTextAlignment = False
        '
        'lblMCieTel
        '
        resources.ApplyResources(Me.lblMCieTel, "lblMCieTel")
        Me.lblMCieTel.Name = "lblMCieTel"
        Me.lblMCieTel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblMCieTel.StylePriority.UseFont = False
        Me.lblMCieTel.StylePriority.UseTextAlignment = False
        '
        'XrLine15
        '
        Me.XrLine15.LineWidth = 2
        resources.ApplyResources(Me.XrLine15, "XrLine15")
        Me.XrLine15.Name = "XrLine15"
        '
        'XrPageInfo2
        '
        resources.ApplyResources(Me.XrPageInfo2, "XrPageInfo2")
        Me.XrPageInfo2.Name = "XrPageInfo2"
        Me.XrPageInfo2.StylePriority.UseTextAlignment = False
        '
        'lblMCieCodePostal
        '
        Me.lblMCieCodePostal.Borders = DevExpress.XtraPrinting.BorderSide.None
        resources.ApplyResources(Me.lblMCieCodePostal, "lblMCieCodePostal")
        Me.lblMCieCodePostal.Name = "lblMCieCodePostal"
        Me.lblMCieCodePostal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblMCieCodePostal.StylePriority.UseBorders = False
        Me.lblMCieCodePostal.StylePriority.UseFont = False
        Me.lblMCieCodePostal.StylePriority.UseTextAlignment = False
        '
        'lblFATerme
        '
        resources.ApplyResources(Me.lblFATerme, "lblFATerme")
        Me.lblFATerme.Name = "lblFATerme"
        Me.lblFATerme.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFATerme.StylePriority.UseFont = False
        '
        'lblAffFATerme
        '
        resources.ApplyResources(Me.lblAffFATerme, "lblAffFATerme")
        Me.lblAffFATerme.Name = "lblAffFATerme"
        Me.lblAffFATerme.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffFATerme.StylePriority.UseFont = False
        Me.lblAffFATerme.StylePriority.UseTextAlignment = False
        '
        'lblMCieVilleProv
        '
        Me.lblMCieVilleProv.Borders = DevExpress.XtraPrinting.BorderSide.None
        resources.ApplyResources(Me.lblMCieVilleProv, "lblMCieVilleProv")
        Me.lblMCieVilleProv.Name = "lblMCieVilleProv"
        Me.lblMCieVilleProv.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblMCieVilleProv.StylePriority.UseBorders = False
        Me.lblMCieVilleProv.StylePriority.UseFont = False
        Me.lblMCieVilleProv.StylePriority.UseTextAlignment = False
        '
        'lblMCieAdresse
        '
        Me.lblMCieAdresse.Borders = DevExpress.XtraPrinting.BorderSide.None
        resources.ApplyResources(Me.lblMCieAdresse, "lblMCieAdresse")
        Me.lblMCieAdresse.Name = "lblMCieAdresse"
        Me.lblMCieAdresse.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblMCieAdresse.StylePriority.UseBorders = False
        Me.lblMCieAdresse.StylePriority.UseFont = False
        Me.lblMCieAdresse.StylePriority.UseTextAlignment = False
        '
        'lblAffCLContact
        '
        resources.ApplyResources(Me.lblAffCLContact, "lblAffCLContact")
        Me.lblAffCLContact.Name = "lblAffCLContact"
        Me.lblAffCLContact.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLContact.StylePriority.UseFont = False
        '
        'lblAffCLVille
        '
        resources.ApplyResources(Me.lblAffCLVille, "lblAffCLVille")
        Me.lblAffCLVille.Name = "lblAffCLVille"
        Me.lblAffCLVille.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLVille.StylePriority.UseFont = False
        '
        'lblAffCLClient
        '
        resources.ApplyResources(Me.lblAffCLClient, "lblAffCLClient")
        Me.lblAffCLClient.Name = "lblAffCLClient"
        Me.lblAffCLClient.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLClient.StylePriority.UseFont = False
        '
        'lblAffCLTel1
        '
        resources.ApplyResources(Me.lblAffCLTel1, "lblAffCLTel1")
        Me.lblAffCLTel1.Name = "lblAffCLTel1"
        Me.lblAffCLTel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLTel1.StylePriority.UseFont = False
        '
        'lblCLTel1
        '
        resources.ApplyResources(Me.lblCLTel1, "lblCLTel1")
        Me.lblCLTel1.Name = "lblCLTel1"
        Me.lblCLTel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCLTel1.StylePriority.UseFont = False
        '
        'lblAffFactureA
        '
        resources.ApplyResources(Me.lblAffFactureA, "lblAffFactureA")
        Me.lblAffFactureA.Name = "lblAffFactureA"
        Me.lblAffFactureA.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffFactureA.StylePriority.UseFont = False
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
        'lblTitre
        '
        resources.ApplyResources(Me.lblTitre, "lblTitre")
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.StylePriority.UseFont = False
        Me.lblTitre.StylePriority.UseTextAlignment = False
        '
        'lblAffCLAdresse
        '
        resources.ApplyResources(Me.lblAffCLAdresse, "lblAffCLAdresse")
        Me.lblAffCLAdresse.Name = "lblAffCLAdresse"
        Me.lblAffCLAdresse.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLAdresse.StylePriority.UseFont = False
        '
        'lblMCieNom
        '
        Me.lblMCieNom.Borders = DevExpress.XtraPrinting.BorderSide.None
        resources.ApplyResources(Me.lblMCieNom, "lblMCieNom")
        Me.lblMCieNom.Name = "lblMCieNom"
        Me.lblMCieNom.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblMCieNom.StylePriority.UseBorders = False
        Me.lblMCieNom.StylePriority.UseFont = False
        Me.lblMCieNom.StylePriority.UseTextAlignment = False
        '
        'lblAffCLTel2
        '
        resources.ApplyResources(Me.lblAffCLTel2, "lblAffCLTel2")
        Me.lblAffCLTel2.Name = "lblAffCLTel2"
        Me.lblAffCLTel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLTel2.StylePriority.UseFont = False
        '
        'lblCLTel2
        '
        resources.ApplyResources(Me.lblCLTel2, "lblCLTel2")
        Me.lblCLTel2.Name = "lblCLTel2"
        Me.lblCLTel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCLTel2.StylePriority.UseFont = False
        '
        'lblAffCLFax
        '
        resources.ApplyResources(Me.lblAffCLFax, "lblAffCLFax")
        Me.lblAffCLFax.Name = "lblAffCLFax"
        Me.lblAffCLFax.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLFax.StylePriority.UseFont = False
        '
        'lblCLFax
        '
        resources.ApplyResources(Me.lblCLFax, "lblCLFax")
        Me.lblCLFax.Name = "lblCLFax"
        Me.lblCLFax.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCLFax.StylePriority.UseFont = False
        '
        'lblCLProvEtat
        '
        resources.ApplyResources(Me.lblCLProvEtat, "lblCLProvEtat")
        Me.lblCLProvEtat.Name = "lblCLProvEtat"
        Me.lblCLProvEtat.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCLProvEtat.StylePriority.UseFont = False
        '
        'lblAffCLCodePostal
        '
        resources.ApplyResources(Me.lblAffCLCodePostal, "lblAffCLCodePostal")
        Me.lblAffCLCodePostal.Name = "lblAffCLCodePostal"
        Me.lblAffCLCodePostal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLCodePostal.StylePriority.UseFont = False
        '
        'lblCLVille
        '
        resources.ApplyResources(Me.lblCLVille, "lblCLVille")
        Me.lblCLVille.Name = "lblCLVille"
        Me.lblCLVille.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCLVille.StylePriority.UseFont = False
        '
        'lblAffCLProvEtat
        '
        resources.ApplyResources(Me.lblAffCLProvEtat, "lblAffCLProvEtat")
        Me.lblAffCLProvEtat.Name = "lblAffCLProvEtat"
        Me.lblAffCLProvEtat.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffCLProvEtat.StylePriority.UseFont = False
        '
        'lblCLCodePostal
        '
        resources.ApplyResources(Me.lblCLCodePostal, "lblCLCodePostal")
        Me.lblCLCodePostal.Name = "lblCLCodePostal"
        Me.lblCLCodePostal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblCLCodePostal.StylePriority.UseFont = False
        '
        'DetailReport_MDOSansGroupe
        '
        Me.DetailReport_MDOSansGroupe.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail1, Me.ReportHeader1, Me.ReportFooter})
        Me.DetailReport_MDOSansGroupe.DataSource = Me.DS_CompilTempsClient1
        Me.DetailReport_MDOSansGroupe.Level = 0
        Me.DetailReport_MDOSansGroupe.Name = "DetailReport_MDOSansGroupe"
        '
        'Detail1
        '
        Me.Detail1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel13, Me.XrLabel12, Me.XrLabel11, Me.XrLabel8, Me.XrLabel7})
        resources.ApplyResources(Me.Detail1, "Detail1")
        Me.Detail1.Name = "Detail1"
        '
        'XrLabel13
        '
        Me.XrLabel13.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.MONTANTFACTURE", "{0:c}")})
        resources.ApplyResources(Me.XrLabel13, "XrLabel13")
        Me.XrLabel13.Name = "XrLabel13"
        Me.XrLabel13.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel13.StylePriority.UseTextAlignment = False
        '
        'XrLabel12
        '
        Me.XrLabel12.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.TAUXHORAIREFACTURATION", "{0:c}")})
        resources.ApplyResources(Me.XrLabel12, "XrLabel12")
        Me.XrLabel12.Name = "XrLabel12"
        Me.XrLabel12.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel12.StylePriority.UseTextAlignment = False
        '
        'XrLabel11
        '
        Me.XrLabel11.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETDUREEDIX", "{0:n}")})
        resources.ApplyResources(Me.XrLabel11, "XrLabel11")
        Me.XrLabel11.Name = "XrLabel11"
        Me.XrLabel11.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel11.StylePriority.UseTextAlignment = False
        '
        'XrLabel8
        '
        Me.XrLabel8.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.DESCRPROJETACTIVITE", "{0:}")})
        resources.ApplyResources(Me.XrLabel8, "XrLabel8")
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel7
        '
        Me.XrLabel7.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETDEBUT", "{0:d}")})
        resources.ApplyResources(Me.XrLabel7, "XrLabel7")
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine2, Me.XrLabel6, Me.XrLabel5, Me.XrLabel4, Me.XrLabel3, Me.XrLabel2, Me.XrLine1, Me.XrLabel1})
        resources.ApplyResources(Me.ReportHeader1, "ReportHeader1")
        Me.ReportHeader1.KeepTogether = True
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'XrLine2
        '
        resources.ApplyResources(Me.XrLine2, "XrLine2")
        Me.XrLine2.Name = "XrLine2"
        '
        'XrLabel6
        '
        resources.ApplyResources(Me.XrLabel6, "XrLabel6")
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        '
        'XrLabel5
        '
        resources.ApplyResources(Me.XrLabel5, "XrLabel5")
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.StylePriority.UseFont = False
        Me.XrLabel5.StylePriority.UseTextAlignment = False
        '
        'XrLabel4
        '
        resources.ApplyResources(Me.XrLabel4, "XrLabel4")
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        '
        'XrLabel3
        '
        resources.ApplyResources(Me.XrLabel3, "XrLabel3")
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.StylePriority.UseFont = False
        '
        'XrLabel2
        '
        resources.ApplyResources(Me.XrLabel2, "XrLabel2")
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.StylePriority.UseFont = False
        '
        'XrLine1
        '
        resources.ApplyResources(Me.XrLine1, "XrLine1")
        Me.XrLine1.Name = "XrLine1"
        '
        'XrLabel1
        '
        resources.ApplyResources(Me.XrLabel1, "XrLabel1")
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel9, Me.lblSumMDO, Me.XrLabel14, Me.XrLine3})
        resources.ApplyResources(Me.ReportFooter, "ReportFooter")
        Me.ReportFooter.KeepTogether = True
        Me.ReportFooter.Name = "ReportFooter"
        '
        'XrLabel9
        '
        resources.ApplyResources(Me.XrLabel9, "XrLabel9")
        Me.XrLabel9.Name = "XrLabel9"
        Me.XrLabel9.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel9.StylePriority.UseFont = False
        '
        'lblSumMDO
        '
        Me.lblSumMDO.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.MONTANTFACTURE")})
        resources.ApplyResources(Me.lblSumMDO, "lblSumMDO")
        Me.lblSumMDO.Name = "lblSumMDO"
        Me.lblSumMDO.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumMDO.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary1, "XrSummary1")
        XrSummary1.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblSumMDO.Summary = XrSummary1
        '
        'XrLabel14
        '
        Me.XrLabel14.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETDUREEDIX")})
        resources.ApplyResources(Me.XrLabel14, "XrLabel14")
        Me.XrLabel14.Name = "XrLabel14"
        Me.XrLabel14.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel14.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary2, "XrSummary2")
        XrSummary2.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrLabel14.Summary = XrSummary2
        '
        'XrLine3
        '
        resources.ApplyResources(Me.XrLine3, "XrLine3")
        Me.XrLine3.Name = "XrLine3"
        '
        'DS_CompilTempsClient1
        '
        Me.DS_CompilTempsClient1.DataSetName = "DS_CompilTempsClient"
        Me.DS_CompilTempsClient1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'V_COMPILTEMPSPROJETSTableAdapter
        '
        Me.V_COMPILTEMPSPROJETSTableAdapter.ClearBeforeFill = True
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine11, Me.lblTaxe2, Me.lblTotal, Me.lblTaxe1, Me.XrLabel15, Me.lblAffSousTotal, Me.lblSubTotal, Me.lblFATaxe2, Me.lblFATaxe1})
        resources.ApplyResources(Me.ReportFooter1, "ReportFooter1")
        Me.ReportFooter1.KeepTogether = True
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'XrLine11
        '
        Me.XrLine11.LineWidth = 2
        resources.ApplyResources(Me.XrLine11, "XrLine11")
        Me.XrLine11.Name = "XrLine11"
        '
        'lblTaxe2
        '
        resources.ApplyResources(Me.lblTaxe2, "lblTaxe2")
        Me.lblTaxe2.Name = "lblTaxe2"
        Me.lblTaxe2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTaxe2.StylePriority.UseFont = False
        Me.lblTaxe2.StylePriority.UseTextAlignment = False
        '
        'lblTotal
        '
        resources.ApplyResources(Me.lblTotal, "lblTotal")
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTotal.StylePriority.UseFont = False
        Me.lblTotal.StylePriority.UseTextAlignment = False
        '
        'lblTaxe1
        '
        resources.ApplyResources(Me.lblTaxe1, "lblTaxe1")
        Me.lblTaxe1.Name = "lblTaxe1"
        Me.lblTaxe1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTaxe1.StylePriority.UseFont = False
        Me.lblTaxe1.StylePriority.UseTextAlignment = False
        '
        'XrLabel15
        '
        resources.ApplyResources(Me.XrLabel15, "XrLabel15")
        Me.XrLabel15.Name = "XrLabel15"
        Me.XrLabel15.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel15.StylePriority.UseFont = False
        Me.XrLabel15.StylePriority.UseTextAlignment = False
        '
        'lblAffSousTotal
        '
        resources.ApplyResources(Me.lblAffSousTotal, "lblAffSousTotal")
        Me.lblAffSousTotal.Name = "lblAffSousTotal"
        Me.lblAffSousTotal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblAffSousTotal.StylePriority.UseFont = False
        Me.lblAffSousTotal.StylePriority.UseTextAlignment = False
        '
        'lblSubTotal
        '
        resources.ApplyResources(Me.lblSubTotal, "lblSubTotal")
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSubTotal.StylePriority.UseFont = False
        Me.lblSubTotal.StylePriority.UseTextAlignment = False
        '
        'lblFATaxe2
        '
        resources.ApplyResources(Me.lblFATaxe2, "lblFATaxe2")
        Me.lblFATaxe2.Name = "lblFATaxe2"
        Me.lblFATaxe2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFATaxe2.StylePriority.UseFont = False
        Me.lblFATaxe2.StylePriority.UseTextAlignment = False
        '
        'lblFATaxe1
        '
        resources.ApplyResources(Me.lblFATaxe1, "lblFATaxe1")
        Me.lblFATaxe1.Name = "lblFATaxe1"
        Me.lblFATaxe1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFATaxe1.StylePriority.UseFont = False
        Me.lblFATaxe1.StylePriority.UseTextAlignment = False
        '
        'DetailReport_DEPSansGroupe
        '
        Me.DetailReport_DEPSansGroupe.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail2, Me.ReportHeader2, Me.ReportFooter2})
        Me.DetailReport_DEPSansGroupe.Level = 5
        Me.DetailReport_DEPSansGroupe.Name = "DetailReport_DEPSansGroupe"
        '
        'Detail2
        '
        Me.Detail2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine7, Me.XrLabel27, Me.XrLabel26, Me.XrLabel25, Me.XrLabel24, Me.XrLabel23, Me.XrLabel22, Me.XrLabel21})
        resources.ApplyResources(Me.Detail2, "Detail2")
        Me.Detail2.Name = "Detail2"
        '
        'XrLine7
        '
        resources.ApplyResources(Me.XrLine7, "XrLine7")
        Me.XrLine7.Name = "XrLine7"
        '
        'XrLabel27
        '
        Me.XrLabel27.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "DEPENSES.DEPVENDANT", "{0:c}")})
        resources.ApplyResources(Me.XrLabel27, "XrLabel27")
        Me.XrLabel27.Name = "XrLabel27"
        Me.XrLabel27.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel27.StylePriority.UseTextAlignment = False
        '
        'XrLabel26
        '
        Me.XrLabel26.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "DEPENSES.DEPVENDANTUN", "{0:c}")})
        resources.ApplyResources(Me.XrLabel26, "XrLabel26")
        Me.XrLabel26.Name = "XrLabel26"
        Me.XrLabel26.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel26.StylePriority.UseTextAlignment = False
        '
        'XrLabel25
        '
        Me.XrLabel25.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "DEPENSES.DEPQTE", "{0:n}")})
        resources.ApplyResources(Me.XrLabel25, "XrLabel25")
        Me.XrLabel25.Name = "XrLabel25"
        Me.XrLabel25.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel25.StylePriority.UseTextAlignment = False
        '
        'XrLabel24
        '
        Me.XrLabel24.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "DEPENSES.DEPREFERENCE")})
        resources.ApplyResources(Me.XrLabel24, "XrLabel24")
        Me.XrLabel24.Name = "XrLabel24"
        Me.XrLabel24.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel24.StylePriority.UseFont = False
        '
        'XrLabel23
        '
        resources.ApplyResources(Me.XrLabel23, "XrLabel23")
        Me.XrLabel23.Name = "XrLabel23"
        Me.XrLabel23.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel23.StylePriority.UseFont = False
        '
        'XrLabel22
        '
        Me.XrLabel22.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "DEPENSES.DEPDESCRIPTION")})
        resources.ApplyResources(Me.XrLabel22, "XrLabel22")
        Me.XrLabel22.Name = "XrLabel22"
        Me.XrLabel22.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel21
        '
        Me.XrLabel21.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "DEPENSES.DEPDATE", "{0:d}")})
        resources.ApplyResources(Me.XrLabel21, "XrLabel21")
        Me.XrLabel21.Name = "XrLabel21"
        Me.XrLabel21.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'ReportHeader2
        '
        Me.ReportHeader2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel19, Me.XrLabel18, Me.XrLine6, Me.XrLabel20, Me.XrLine4, Me.XrLabel10, Me.XrLabel17, Me.XrLabel16})
        resources.ApplyResources(Me.ReportHeader2, "ReportHeader2")
        Me.ReportHeader2.KeepTogether = True
        Me.ReportHeader2.Name = "ReportHeader2"
        '
        'XrLabel19
        '
        resources.ApplyResources(Me.XrLabel19, "XrLabel19")
        Me.XrLabel19.Name = "XrLabel19"
        Me.XrLabel19.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel19.StylePriority.UseFont = False
        Me.XrLabel19.StylePriority.UseTextAlignment = False
        '
        'XrLabel18
        '
        resources.ApplyResources(Me.XrLabel18, "XrLabel18")
        Me.XrLabel18.Name = "XrLabel18"
        Me.XrLabel18.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel18.StylePriority.UseFont = False
        Me.XrLabel18.StylePriority.UseTextAlignment = False
        '
        'XrLine6
        '
        resources.ApplyResources(Me.XrLine6, "XrLine6")
        Me.XrLine6.Name = "XrLine6"
        '
        'XrLabel20
        '
        resources.ApplyResources(Me.XrLabel20, "XrLabel20")
        Me.XrLabel20.Name = "XrLabel20"
        Me.XrLabel20.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel20.StylePriority.UseFont = False
        Me.XrLabel20.StylePriority.UseTextAlignment = False
        '
        'XrLine4
        '
        resources.ApplyResources(Me.XrLine4, "XrLine4")
        Me.XrLine4.Name = "XrLine4"
        '
        'XrLabel10
        '
        resources.ApplyResources(Me.XrLabel10, "XrLabel10")
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.StylePriority.UseFont = False
        Me.XrLabel10.StylePriority.UseTextAlignment = False
        '
        'XrLabel17
        '
        resources.ApplyResources(Me.XrLabel17, "XrLabel17")
        Me.XrLabel17.Name = "XrLabel17"
        Me.XrLabel17.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel17.StylePriority.UseFont = False
        '
        'XrLabel16
        '
        resources.ApplyResources(Me.XrLabel16, "XrLabel16")
        Me.XrLabel16.Name = "XrLabel16"
        Me.XrLabel16.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel16.StylePriority.UseFont = False
        '
        'ReportFooter2
        '
        Me.ReportFooter2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel29, Me.lblSumDEP, Me.XrLabel28})
        resources.ApplyResources(Me.ReportFooter2, "ReportFooter2")
        Me.ReportFooter2.KeepTogether = True
        Me.ReportFooter2.Name = "ReportFooter2"
        '
        'XrLabel29
        '
        Me.XrLabel29.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "DEPENSES.DEPQTE")})
        resources.ApplyResources(Me.XrLabel29, "XrLabel29")
        Me.XrLabel29.Name = "XrLabel29"
        Me.XrLabel29.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel29.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary3, "XrSummary3")
        XrSummary3.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrLabel29.Summary = XrSummary3
        '
        'lblSumDEP
        '
        Me.lblSumDEP.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "DEPENSES.DEPVENDANT")})
        resources.ApplyResources(Me.lblSumDEP, "lblSumDEP")
        Me.lblSumDEP.Name = "lblSumDEP"
        Me.lblSumDEP.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumDEP.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary4, "XrSummary4")
        XrSummary4.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblSumDEP.Summary = XrSummary4
        '
        'XrLabel28
        '
        resources.ApplyResources(Me.XrLabel28, "XrLabel28")
        Me.XrLabel28.Name = "XrLabel28"
        Me.XrLabel28.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel28.StylePriority.UseFont = False
        '
        'DetailReport_AJUSansGroupe
        '
        Me.DetailReport_AJUSansGroupe.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail3, Me.ReportHeader3, Me.ReportFooter3})
        Me.DetailReport_AJUSansGroupe.Level = 7
        Me.DetailReport_AJUSansGroupe.Name = "DetailReport_AJUSansGroupe"
        '
        'Detail3
        '
        Me.Detail3.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel38, Me.XrLabel37, Me.XrLabel36, Me.XrLabel30})
        resources.ApplyResources(Me.Detail3, "Detail3")
        Me.Detail3.Name = "Detail3"
        '
        'XrLabel38
        '
        Me.XrLabel38.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "AJUSTEMENTSFACTURE.AJMONTANTTOTAL", "{0:c}")})
        resources.ApplyResources(Me.XrLabel38, "XrLabel38")
        Me.XrLabel38.Name = "XrLabel38"
        Me.XrLabel38.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel38.StylePriority.UseTextAlignment = False
        '
        'XrLabel37
        '
        Me.XrLabel37.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "AJUSTEMENTSFACTURE.AJMONTANT", "{0:c}")})
        resources.ApplyResources(Me.XrLabel37, "XrLabel37")
        Me.XrLabel37.Name = "XrLabel37"
        Me.XrLabel37.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel37.StylePriority.UseTextAlignment = False
        '
        'XrLabel36
        '
        Me.XrLabel36.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "AJUSTEMENTSFACTURE.AJQTE", "{0:n}")})
        resources.ApplyResources(Me.XrLabel36, "XrLabel36")
        Me.XrLabel36.Name = "XrLabel36"
        Me.XrLabel36.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel36.StylePriority.UseTextAlignment = False
        '
        'XrLabel30
        '
        Me.XrLabel30.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "AJUSTEMENTSFACTURE.AJDESCRIPTION")})
        resources.ApplyResources(Me.XrLabel30, "XrLabel30")
        Me.XrLabel30.Name = "XrLabel30"
        Me.XrLabel30.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'ReportHeader3
        '
        Me.ReportHeader3.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine9, Me.XrLabel33, Me.XrLabel35, Me.XrLabel34, Me.XrLabel31, Me.XrLine8, Me.XrLabel32})
        resources.ApplyResources(Me.ReportHeader3, "ReportHeader3")
        Me.ReportHeader3.KeepTogether = True
        Me.ReportHeader3.Name = "ReportHeader3"
        '
        'XrLine9
        '
        resources.ApplyResources(Me.XrLine9, "XrLine9")
        Me.XrLine9.Name = "XrLine9"
        '
        'XrLabel33
        '
        resources.ApplyResources(Me.XrLabel33, "XrLabel33")
        Me.XrLabel33.Name = "XrLabel33"
        Me.XrLabel33.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel33.StylePriority.UseFont = False
        Me.XrLabel33.StylePriority.UseTextAlignment = False
        '
        'XrLabel35
        '
        resources.ApplyResources(Me.XrLabel35, "XrLabel35")
        Me.XrLabel35.Name = "XrLabel35"
        Me.XrLabel35.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel35.StylePriority.UseFont = False
        Me.XrLabel35.StylePriority.UseTextAlignment = False
        '
        'XrLabel34
        '
        resources.ApplyResources(Me.XrLabel34, "XrLabel34")
        Me.XrLabel34.Name = "XrLabel34"
        Me.XrLabel34.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel34.StylePriority.UseFont = False
        Me.XrLabel34.StylePriority.UseTextAlignment = False
        '
        'XrLabel31
        '
        resources.ApplyResources(Me.XrLabel31, "XrLabel31")
        Me.XrLabel31.Name = "XrLabel31"
        Me.XrLabel31.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel31.StylePriority.UseFont = False
        '
        'XrLine8
        '
        resources.ApplyResources(Me.XrLine8, "XrLine8")
        Me.XrLine8.Name = "XrLine8"
        '
        'XrLabel32
        '
        resources.ApplyResources(Me.XrLabel32, "XrLabel32")
        Me.XrLabel32.Name = "XrLabel32"
        Me.XrLabel32.StylePriority.UseFont = False
        Me.XrLabel32.StylePriority.UseTextAlignment = False
        '
        'ReportFooter3
        '
        Me.ReportFooter3.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel40, Me.lblSumAJU, Me.XrLine10, Me.XrLabel39})
        resources.ApplyResources(Me.ReportFooter3, "ReportFooter3")
        Me.ReportFooter3.KeepTogether = True
        Me.ReportFooter3.Name = "ReportFooter3"
        '
        'XrLabel40
        '
        Me.XrLabel40.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "AJUSTEMENTSFACTURE.AJQTE")})
        resources.ApplyResources(Me.XrLabel40, "XrLabel40")
        Me.XrLabel40.Name = "XrLabel40"
        Me.XrLabel40.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel40.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary5, "XrSummary5")
        XrSummary5.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrLabel40.Summary = XrSummary5
        '
        'lblSumAJU
        '
        Me.lblSumAJU.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "AJUSTEMENTSFACTURE.AJMONTANTTOTAL")})
        resources.ApplyResources(Me.lblSumAJU, "lblSumAJU")
        Me.lblSumAJU.Name = "lblSumAJU"
        Me.lblSumAJU.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumAJU.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary6, "XrSummary6")
        XrSummary6.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblSumAJU.Summary = XrSummary6
        '
        'XrLine10
        '
        resources.ApplyResources(Me.XrLine10, "XrLine10")
        Me.XrLine10.Name = "XrLine10"
        '
        'XrLabel39
        '
        resources.ApplyResources(Me.XrLabel39, "XrLabel39")
        Me.XrLabel39.Name = "XrLabel39"
        Me.XrLabel39.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel39.StylePriority.UseFont = False
        '
        'DetailReport_MDOSommaire
        '
        Me.DetailReport_MDOSommaire.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail4, Me.ReportHeader4, Me.ReportFooter7})
        Me.DetailReport_MDOSommaire.Level = 1
        Me.DetailReport_MDOSommaire.Name = "DetailReport_MDOSommaire"
        '
        'Detail4
        '
        Me.Detail4.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblSumMDOSommaire, Me.XrLabel46, Me.XrLabel41})
        resources.ApplyResources(Me.Detail4, "Detail4")
        Me.Detail4.KeepTogether = True
        Me.Detail4.Name = "Detail4"
        '
        'lblSumMDOSommaire
        '
        Me.lblSumMDOSommaire.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_COMPILTEMPSPROJETS.MONTANTFACTURE")})
        resources.ApplyResources(Me.lblSumMDOSommaire, "lblSumMDOSommaire")
        Me.lblSumMDOSommaire.Name = "lblSumMDOSommaire"
        Me.lblSumMDOSommaire.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumMDOSommaire.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary7, "XrSummary7")
        XrSummary7.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblSumMDOSommaire.Summary = XrSummary7
        '
        'XrLabel46
        '
        Me.XrLabel46.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_COMPILTEMPSPROJETS.ETDUREEDIX", "{0:n}")})
        resources.ApplyResources(Me.XrLabel46, "XrLabel46")
        Me.XrLabel46.Name = "XrLabel46"
        Me.XrLabel46.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel46.StylePriority.UseTextAlignment = False
        '
        'XrLabel41
        '
        resources.ApplyResources(Me.XrLabel41, "XrLabel41")
        Me.XrLabel41.Name = "XrLabel41"
        Me.XrLabel41.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel41.StylePriority.UseFont = False
        '
        'ReportHeader4
        '
        Me.ReportHeader4.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel57, Me.XrLine13, Me.XrLine12, Me.XrLabel45, Me.XrLabel44, Me.lblQte})
        resources.ApplyResources(Me.ReportHeader4, "ReportHeader4")
        Me.ReportHeader4.KeepTogether = True
        Me.ReportHeader4.Name = "ReportHeader4"
        '
        'XrLabel57
        '
        resources.ApplyResources(Me.XrLabel57, "XrLabel57")
        Me.XrLabel57.Name = "XrLabel57"
        Me.XrLabel57.StylePriority.UseFont = False
        Me.XrLabel57.StylePriority.UseTextAlignment = False
        '
        'XrLine13
        '
        resources.ApplyResources(Me.XrLine13, "XrLine13")
        Me.XrLine13.Name = "XrLine13"
        '
        'XrLine12
        '
        resources.ApplyResources(Me.XrLine12, "XrLine12")
        Me.XrLine12.Name = "XrLine12"
        '
        'XrLabel45
        '
        resources.ApplyResources(Me.XrLabel45, "XrLabel45")
        Me.XrLabel45.Name = "XrLabel45"
        Me.XrLabel45.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel45.StylePriority.UseFont = False
        '
        'XrLabel44
        '
        resources.ApplyResources(Me.XrLabel44, "XrLabel44")
        Me.XrLabel44.Name = "XrLabel44"
        Me.XrLabel44.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel44.StylePriority.UseFont = False
        Me.XrLabel44.StylePriority.UseTextAlignment = False
        '
        'lblQte
        '
        resources.ApplyResources(Me.lblQte, "lblQte")
        Me.lblQte.Name = "lblQte"
        Me.lblQte.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblQte.StylePriority.UseFont = False
        Me.lblQte.StylePriority.UseTextAlignment = False
        '
        'ReportFooter7
        '
        Me.ReportFooter7.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine21})
        resources.ApplyResources(Me.ReportFooter7, "ReportFooter7")
        Me.ReportFooter7.KeepTogether = True
        Me.ReportFooter7.Name = "ReportFooter7"
        '
        'XrLine21
        '
        resources.ApplyResources(Me.XrLine21, "XrLine21")
        Me.XrLine21.Name = "XrLine21"
        '
        'DetailReport_DEPSommaire
        '
        Me.DetailReport_DEPSommaire.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail5, Me.ReportHeader6, Me.ReportFooter6})
        Me.DetailReport_DEPSommaire.Level = 6
        Me.DetailReport_DEPSommaire.Name = "DetailReport_DEPSommaire"
        '
        'Detail5
        '
        Me.Detail5.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblSumDEPSommaire, Me.XrLabel50, Me.XrLabel49})
        resources.ApplyResources(Me.Detail5, "Detail5")
        Me.Detail5.KeepTogether = True
        Me.Detail5.Name = "Detail5"
        '
        'lblSumDEPSommaire
        '
        Me.lblSumDEPSommaire.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "DEPENSES.DEPVENDANT")})
        resources.ApplyResources(Me.lblSumDEPSommaire, "lblSumDEPSommaire")
        Me.lblSumDEPSommaire.Name = "lblSumDEPSommaire"
        Me.lblSumDEPSommaire.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumDEPSommaire.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary8, "XrSummary8")
        XrSummary8.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblSumDEPSommaire.Summary = XrSummary8
        '
        'XrLabel50
        '
        Me.XrLabel50.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "DEPENSES.DEPQTE", "{0:n}")})
        resources.ApplyResources(Me.XrLabel50, "XrLabel50")
        Me.XrLabel50.Name = "XrLabel50"
        Me.XrLabel50.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel50.StylePriority.UseTextAlignment = False
        '
        'XrLabel49
        '
        resources.ApplyResources(Me.XrLabel49, "XrLabel49")
        Me.XrLabel49.Name = "XrLabel49"
        Me.XrLabel49.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel49.StylePriority.UseFont = False
        '
        'ReportHeader6
        '
        Me.ReportHeader6.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine14, Me.XrLine16, Me.XrLabel59, Me.XrLabel58, Me.XrLabel47, Me.XrLabel55})
        resources.ApplyResources(Me.ReportHeader6, "ReportHeader6")
        Me.ReportHeader6.KeepTogether = True
        Me.ReportHeader6.Name = "ReportHeader6"
        '
        'XrLine14
        '
        resources.ApplyResources(Me.XrLine14, "XrLine14")
        Me.XrLine14.Name = "XrLine14"
        '
        'XrLine16
        '
        resources.ApplyResources(Me.XrLine16, "XrLine16")
        Me.XrLine16.Name = "XrLine16"
        '
        'XrLabel59
        '
        resources.ApplyResources(Me.XrLabel59, "XrLabel59")
        Me.XrLabel59.Name = "XrLabel59"
        Me.XrLabel59.StylePriority.UseFont = False
        Me.XrLabel59.StylePriority.UseTextAlignment = False
        '
        'XrLabel58
        '
        resources.ApplyResources(Me.XrLabel58, "XrLabel58")
        Me.XrLabel58.Name = "XrLabel58"
        Me.XrLabel58.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel58.StylePriority.UseFont = False
        '
        'XrLabel47
        '
        resources.ApplyResources(Me.XrLabel47, "XrLabel47")
        Me.XrLabel47.Name = "XrLabel47"
        Me.XrLabel47.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel47.StylePriority.UseFont = False
        Me.XrLabel47.StylePriority.UseTextAlignment = False
        '
        'XrLabel55
        '
        resources.ApplyResources(Me.XrLabel55, "XrLabel55")
        Me.XrLabel55.Name = "XrLabel55"
        Me.XrLabel55.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel55.StylePriority.UseFont = False
        Me.XrLabel55.StylePriority.UseTextAlignment = False
        '
        'ReportFooter6
        '
        Me.ReportFooter6.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine20})
        resources.ApplyResources(Me.ReportFooter6, "ReportFooter6")
        Me.ReportFooter6.Name = "ReportFooter6"
        '
        'XrLine20
        '
        resources.ApplyResources(Me.XrLine20, "XrLine20")
        Me.XrLine20.Name = "XrLine20"
        '
        'DetailReport_AJUSommaire
        '
        Me.DetailReport_AJUSommaire.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail6, Me.ReportHeader7, Me.ReportFooter5})
        Me.DetailReport_AJUSommaire.Level = 8
        Me.DetailReport_AJUSommaire.Name = "DetailReport_AJUSommaire"
        '
        'Detail6
        '
        Me.Detail6.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblSumAJUSommaire, Me.XrLabel54, Me.XrLabel53})
        resources.ApplyResources(Me.Detail6, "Detail6")
        Me.Detail6.KeepTogether = True
        Me.Detail6.Name = "Detail6"
        '
        'lblSumAJUSommaire
        '
        Me.lblSumAJUSommaire.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "AJUSTEMENTSFACTURE.AJMONTANTTOTAL")})
        resources.ApplyResources(Me.lblSumAJUSommaire, "lblSumAJUSommaire")
        Me.lblSumAJUSommaire.Name = "lblSumAJUSommaire"
        Me.lblSumAJUSommaire.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumAJUSommaire.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary9, "XrSummary9")
        XrSummary9.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblSumAJUSommaire.Summary = XrSummary9
        '
        'XrLabel54
        '
        Me.XrLabel54.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "AJUSTEMENTSFACTURE.AJQTE", "{0:n}")})
        resources.ApplyResources(Me.XrLabel54, "XrLabel54")
        Me.XrLabel54.Name = "XrLabel54"
        Me.XrLabel54.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel54.StylePriority.UseTextAlignment = False
        '
        'XrLabel53
        '
        resources.ApplyResources(Me.XrLabel53, "XrLabel53")
        Me.XrLabel53.Name = "XrLabel53"
        Me.XrLabel53.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel53.StylePriority.UseFont = False
        '
        'ReportHeader7
        '
        Me.ReportHeader7.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel64, Me.XrLine17, Me.XrLine18, Me.XrLabel63, Me.XrLabel60, Me.XrLabel62})
        resources.ApplyResources(Me.ReportHeader7, "ReportHeader7")
        Me.ReportHeader7.KeepTogether = True
        Me.ReportHeader7.Name = "ReportHeader7"
        '
        'XrLabel64
        '
        resources.ApplyResources(Me.XrLabel64, "XrLabel64")
        Me.XrLabel64.Name = "XrLabel64"
        Me.XrLabel64.StylePriority.UseFont = False
        Me.XrLabel64.StylePriority.UseTextAlignment = False
        '
        'XrLine17
        '
        resources.ApplyResources(Me.XrLine17, "XrLine17")
        Me.XrLine17.Name = "XrLine17"
        '
        'XrLine18
        '
        resources.ApplyResources(Me.XrLine18, "XrLine18")
        Me.XrLine18.Name = "XrLine18"
        '
        'XrLabel63
        '
        resources.ApplyResources(Me.XrLabel63, "XrLabel63")
        Me.XrLabel63.Name = "XrLabel63"
        Me.XrLabel63.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel63.StylePriority.UseFont = False
        '
        'XrLabel60
        '
        resources.ApplyResources(Me.XrLabel60, "XrLabel60")
        Me.XrLabel60.Name = "XrLabel60"
        Me.XrLabel60.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel60.StylePriority.UseFont = False
        Me.XrLabel60.StylePriority.UseTextAlignment = False
        '
        'XrLabel62
        '
        resources.ApplyResources(Me.XrLabel62, "XrLabel62")
        Me.XrLabel62.Name = "XrLabel62"
        Me.XrLabel62.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel62.StylePriority.UseFont = False
        Me.XrLabel62.StylePriority.UseTextAlignment = False
        '
        'ReportFooter5
        '
        Me.ReportFooter5.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine19})
        resources.ApplyResources(Me.ReportFooter5, "ReportFooter5")
        Me.ReportFooter5.Name = "ReportFooter5"
        '
        'XrLine19
        '
        resources.ApplyResources(Me.XrLine19, "XrLine19")
        Me.XrLine19.Name = "XrLine19"
        '
        'DetailReport_MDOAvecGroupe
        '
        Me.DetailReport_MDOAvecGroupe.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail7, Me.ReportHeader5, Me.GroupHeader1, Me.ReportFooter4})
        Me.DetailReport_MDOAvecGroupe.Level = 2
        Me.DetailReport_MDOAvecGroupe.Name = "DetailReport_MDOAvecGroupe"
        '
        'Detail7
        '
        Me.Detail7.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel74, Me.XrLabel73, Me.XrLabel72, Me.XrLabel71})
        resources.ApplyResources(Me.Detail7, "Detail7")
        Me.Detail7.Name = "Detail7"
        '
        'XrLabel74
        '
        Me.XrLabel74.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.MONTANTFACTURE", "{0:c}")})
        resources.ApplyResources(Me.XrLabel74, "XrLabel74")
        Me.XrLabel74.Name = "XrLabel74"
        Me.XrLabel74.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel74.StylePriority.UseTextAlignment = False
        '
        'XrLabel73
        '
        Me.XrLabel73.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.TAUXHORAIREFACTURATION", "{0:c}")})
        resources.ApplyResources(Me.XrLabel73, "XrLabel73")
        Me.XrLabel73.Name = "XrLabel73"
        Me.XrLabel73.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel73.StylePriority.UseTextAlignment = False
        '
        'XrLabel72
        '
        Me.XrLabel72.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETDUREEDIX", "{0:n}")})
        resources.ApplyResources(Me.XrLabel72, "XrLabel72")
        Me.XrLabel72.Name = "XrLabel72"
        Me.XrLabel72.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel72.StylePriority.UseTextAlignment = False
        '
        'XrLabel71
        '
        Me.XrLabel71.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_COMPILTEMPSPROJETS.ACTIVITE")})
        resources.ApplyResources(Me.XrLabel71, "XrLabel71")
        Me.XrLabel71.Name = "XrLabel71"
        Me.XrLabel71.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'ReportHeader5
        '
        Me.ReportHeader5.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel69, Me.XrLabel67, Me.XrLabel68, Me.XrLine23, Me.XrLabel65, Me.XrLine22, Me.XrLabel66})
        resources.ApplyResources(Me.ReportHeader5, "ReportHeader5")
        Me.ReportHeader5.KeepTogether = True
        Me.ReportHeader5.Name = "ReportHeader5"
        '
        'XrLabel69
        '
        resources.ApplyResources(Me.XrLabel69, "XrLabel69")
        Me.XrLabel69.Name = "XrLabel69"
        Me.XrLabel69.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel69.StylePriority.UseFont = False
        '
        'XrLabel67
        '
        resources.ApplyResources(Me.XrLabel67, "XrLabel67")
        Me.XrLabel67.Name = "XrLabel67"
        Me.XrLabel67.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel67.StylePriority.UseFont = False
        Me.XrLabel67.StylePriority.UseTextAlignment = False
        '
        'XrLabel68
        '
        resources.ApplyResources(Me.XrLabel68, "XrLabel68")
        Me.XrLabel68.Name = "XrLabel68"
        Me.XrLabel68.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel68.StylePriority.UseFont = False
        Me.XrLabel68.StylePriority.UseTextAlignment = False
        '
        'XrLine23
        '
        resources.ApplyResources(Me.XrLine23, "XrLine23")
        Me.XrLine23.Name = "XrLine23"
        '
        'XrLabel65
        '
        resources.ApplyResources(Me.XrLabel65, "XrLabel65")
        Me.XrLabel65.Name = "XrLabel65"
        Me.XrLabel65.StylePriority.UseFont = False
        Me.XrLabel65.StylePriority.UseTextAlignment = False
        '
        'XrLine22
        '
        resources.ApplyResources(Me.XrLine22, "XrLine22")
        Me.XrLine22.Name = "XrLine22"
        '
        'XrLabel66
        '
        resources.ApplyResources(Me.XrLabel66, "XrLabel66")
        Me.XrLabel66.Name = "XrLabel66"
        Me.XrLabel66.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel66.StylePriority.UseFont = False
        Me.XrLabel66.StylePriority.UseTextAlignment = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblGroupement2, Me.XrLabel70})
        resources.ApplyResources(Me.GroupHeader1, "GroupHeader1")
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblGroupement2
        '
        Me.lblGroupement2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_COMPILTEMPSPROJETS.PJDESCRIPTION")})
        resources.ApplyResources(Me.lblGroupement2, "lblGroupement2")
        Me.lblGroupement2.Name = "lblGroupement2"
        Me.lblGroupement2.StylePriority.UseFont = False
        '
        'XrLabel70
        '
        resources.ApplyResources(Me.XrLabel70, "XrLabel70")
        Me.XrLabel70.Name = "XrLabel70"
        Me.XrLabel70.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel70.StylePriority.UseFont = False
        '
        'ReportFooter4
        '
        Me.ReportFooter4.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblSumMDOAvecGroupe, Me.XrLabel77, Me.XrLine24, Me.XrLabel75})
        resources.ApplyResources(Me.ReportFooter4, "ReportFooter4")
        Me.ReportFooter4.KeepTogether = True
        Me.ReportFooter4.Name = "ReportFooter4"
        '
        'lblSumMDOAvecGroupe
        '
        Me.lblSumMDOAvecGroupe.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.MONTANTFACTURE")})
        resources.ApplyResources(Me.lblSumMDOAvecGroupe, "lblSumMDOAvecGroupe")
        Me.lblSumMDOAvecGroupe.Name = "lblSumMDOAvecGroupe"
        Me.lblSumMDOAvecGroupe.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumMDOAvecGroupe.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary10, "XrSummary10")
        XrSummary10.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblSumMDOAvecGroupe.Summary = XrSummary10
        '
        'XrLabel77
        '
        resources.ApplyResources(Me.XrLabel77, "XrLabel77")
        Me.XrLabel77.Name = "XrLabel77"
        Me.XrLabel77.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel77.StylePriority.UseFont = False
        '
        'XrLine24
        '
        resources.ApplyResources(Me.XrLine24, "XrLine24")
        Me.XrLine24.Name = "XrLine24"
        '
        'XrLabel75
        '
        Me.XrLabel75.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.ETDUREEDIX")})
        resources.ApplyResources(Me.XrLabel75, "XrLabel75")
        Me.XrLabel75.Name = "XrLabel75"
        Me.XrLabel75.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel75.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary11, "XrSummary11")
        XrSummary11.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrLabel75.Summary = XrSummary11
        '
        'DetailReport_PIECESSansGroupe
        '
        Me.DetailReport_PIECESSansGroupe.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail8, Me.ReportHeader8, Me.ReportFooter8})
        Me.DetailReport_PIECESSansGroupe.Level = 3
        Me.DetailReport_PIECESSansGroupe.Name = "DetailReport_PIECESSansGroupe"
        '
        'Detail8
        '
        Me.Detail8.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblFieldVendantUn, Me.XrLabel81, Me.XrLine27, Me.XrLabel83, Me.XrLabel78, Me.XrLabel76, Me.XrLabel80, Me.XrLabel79})
        resources.ApplyResources(Me.Detail8, "Detail8")
        Me.Detail8.Name = "Detail8"
        '
        'lblFieldVendantUn
        '
        Me.lblFieldVendantUn.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_PIECESPROJETS.PIPVENDANTUN", "{0:c}")})
        resources.ApplyResources(Me.lblFieldVendantUn, "lblFieldVendantUn")
        Me.lblFieldVendantUn.Name = "lblFieldVendantUn"
        Me.lblFieldVendantUn.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblFieldVendantUn.StylePriority.UseTextAlignment = False
        '
        'XrLabel81
        '
        Me.XrLabel81.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_PIECESPROJETS.QTEFINALE", "{0:n}")})
        resources.ApplyResources(Me.XrLabel81, "XrLabel81")
        Me.XrLabel81.Name = "XrLabel81"
        Me.XrLabel81.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel81.StylePriority.UseTextAlignment = False
        '
        'XrLine27
        '
        resources.ApplyResources(Me.XrLine27, "XrLine27")
        Me.XrLine27.Name = "XrLine27"
        '
        'XrLabel83
        '
        Me.XrLabel83.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_PIECESPROJETS.VENDANTTOTAL", "{0:c}")})
        resources.ApplyResources(Me.XrLabel83, "XrLabel83")
        Me.XrLabel83.Name = "XrLabel83"
        Me.XrLabel83.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel83.StylePriority.UseTextAlignment = False
        '
        'XrLabel78
        '
        Me.XrLabel78.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_PIECESPROJETS.PIECEAULONG")})
        resources.ApplyResources(Me.XrLabel78, "XrLabel78")
        Me.XrLabel78.Name = "XrLabel78"
        Me.XrLabel78.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel76
        '
        Me.XrLabel76.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_PIECESPROJETS.PIPDATELIVRAISON", "{0:d}")})
        resources.ApplyResources(Me.XrLabel76, "XrLabel76")
        Me.XrLabel76.Name = "XrLabel76"
        Me.XrLabel76.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'XrLabel80
        '
        Me.XrLabel80.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_PIECESPROJETS.PIPREFCLIENT")})
        resources.ApplyResources(Me.XrLabel80, "XrLabel80")
        Me.XrLabel80.Name = "XrLabel80"
        Me.XrLabel80.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel80.StylePriority.UseFont = False
        '
        'XrLabel79
        '
        resources.ApplyResources(Me.XrLabel79, "XrLabel79")
        Me.XrLabel79.Name = "XrLabel79"
        Me.XrLabel79.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel79.StylePriority.UseFont = False
        '
        'ReportHeader8
        '
        Me.ReportHeader8.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine26, Me.XrLabel52, Me.XrLabel61, Me.XrLabel56, Me.XrLabel48, Me.XrLabel43, Me.XrLine25, Me.XrLabel51})
        resources.ApplyResources(Me.ReportHeader8, "ReportHeader8")
        Me.ReportHeader8.Name = "ReportHeader8"
        '
        'XrLine26
        '
        resources.ApplyResources(Me.XrLine26, "XrLine26")
        Me.XrLine26.Name = "XrLine26"
        '
        'XrLabel52
        '
        resources.ApplyResources(Me.XrLabel52, "XrLabel52")
        Me.XrLabel52.Name = "XrLabel52"
        Me.XrLabel52.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel52.StylePriority.UseFont = False
        Me.XrLabel52.StylePriority.UseTextAlignment = False
        '
        'XrLabel61
        '
        resources.ApplyResources(Me.XrLabel61, "XrLabel61")
        Me.XrLabel61.Name = "XrLabel61"
        Me.XrLabel61.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel61.StylePriority.UseFont = False
        Me.XrLabel61.StylePriority.UseTextAlignment = False
        '
        'XrLabel56
        '
        resources.ApplyResources(Me.XrLabel56, "XrLabel56")
        Me.XrLabel56.Name = "XrLabel56"
        Me.XrLabel56.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel56.StylePriority.UseFont = False
        Me.XrLabel56.StylePriority.UseTextAlignment = False
        '
        'XrLabel48
        '
        resources.ApplyResources(Me.XrLabel48, "XrLabel48")
        Me.XrLabel48.Name = "XrLabel48"
        Me.XrLabel48.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel48.StylePriority.UseFont = False
        '
        'XrLabel43
        '
        resources.ApplyResources(Me.XrLabel43, "XrLabel43")
        Me.XrLabel43.Name = "XrLabel43"
        Me.XrLabel43.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel43.StylePriority.UseFont = False
        '
        'XrLine25
        '
        resources.ApplyResources(Me.XrLine25, "XrLine25")
        Me.XrLine25.Name = "XrLine25"
        '
        'XrLabel51
        '
        resources.ApplyResources(Me.XrLabel51, "XrLabel51")
        Me.XrLabel51.Name = "XrLabel51"
        Me.XrLabel51.StylePriority.UseFont = False
        Me.XrLabel51.StylePriority.UseTextAlignment = False
        '
        'ReportFooter8
        '
        Me.ReportFooter8.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel86, Me.lblSumPIECES, Me.XrLabel84})
        resources.ApplyResources(Me.ReportFooter8, "ReportFooter8")
        Me.ReportFooter8.Name = "ReportFooter8"
        '
        'XrLabel86
        '
        Me.XrLabel86.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_PIECESPROJETS.QTEFINALE")})
        resources.ApplyResources(Me.XrLabel86, "XrLabel86")
        Me.XrLabel86.Name = "XrLabel86"
        Me.XrLabel86.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel86.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary12, "XrSummary12")
        XrSummary12.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.XrLabel86.Summary = XrSummary12
        '
        'lblSumPIECES
        '
        Me.lblSumPIECES.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_PIECESPROJETS.VENDANTTOTAL")})
        resources.ApplyResources(Me.lblSumPIECES, "lblSumPIECES")
        Me.lblSumPIECES.Name = "lblSumPIECES"
        Me.lblSumPIECES.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumPIECES.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary13, "XrSummary13")
        XrSummary13.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblSumPIECES.Summary = XrSummary13
        '
        'XrLabel84
        '
        resources.ApplyResources(Me.XrLabel84, "XrLabel84")
        Me.XrLabel84.Name = "XrLabel84"
        Me.XrLabel84.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel84.StylePriority.UseFont = False
        '
        'DetailReport_PIECESSommaire
        '
        Me.DetailReport_PIECESSommaire.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail9, Me.ReportHeader9, Me.ReportFooter9})
        Me.DetailReport_PIECESSommaire.Level = 4
        Me.DetailReport_PIECESSommaire.Name = "DetailReport_PIECESSommaire"
        '
        'Detail9
        '
        Me.Detail9.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblSumPIECESSommaire, Me.XrLabel92, Me.XrLabel91})
        resources.ApplyResources(Me.Detail9, "Detail9")
        Me.Detail9.Name = "Detail9"
        '
        'lblSumPIECESSommaire
        '
        Me.lblSumPIECESSommaire.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_PIECESPROJETS.VENDANTTOTAL")})
        resources.ApplyResources(Me.lblSumPIECESSommaire, "lblSumPIECESSommaire")
        Me.lblSumPIECESSommaire.Name = "lblSumPIECESSommaire"
        Me.lblSumPIECESSommaire.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblSumPIECESSommaire.StylePriority.UseTextAlignment = False
        resources.ApplyResources(XrSummary14, "XrSummary14")
        XrSummary14.Running = DevExpress.XtraReports.UI.SummaryRunning.Report
        Me.lblSumPIECESSommaire.Summary = XrSummary14
        '
        'XrLabel92
        '
        Me.XrLabel92.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.DS_CompilTempsClient1, "V_PIECESPROJETS.QTEFINALE", "{0:n}")})
        resources.ApplyResources(Me.XrLabel92, "XrLabel92")
        Me.XrLabel92.Name = "XrLabel92"
        Me.XrLabel92.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel92.StylePriority.UseTextAlignment = False
        '
        'XrLabel91
        '
        resources.ApplyResources(Me.XrLabel91, "XrLabel91")
        Me.XrLabel91.Name = "XrLabel91"
        Me.XrLabel91.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel91.StylePriority.UseFont = False
        '
        'ReportHeader9
        '
        Me.ReportHeader9.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel90, Me.XrLine28, Me.XrLine29, Me.XrLabel87, Me.XrLabel88, Me.XrLabel89})
        resources.ApplyResources(Me.ReportHeader9, "ReportHeader9")
        Me.ReportHeader9.Name = "ReportHeader9"
        '
        'XrLabel90
        '
        resources.ApplyResources(Me.XrLabel90, "XrLabel90")
        Me.XrLabel90.Name = "XrLabel90"
        Me.XrLabel90.StylePriority.UseFont = False
        Me.XrLabel90.StylePriority.UseTextAlignment = False
        '
        'XrLine28
        '
        resources.ApplyResources(Me.XrLine28, "XrLine28")
        Me.XrLine28.Name = "XrLine28"
        '
        'XrLine29
        '
        resources.ApplyResources(Me.XrLine29, "XrLine29")
        Me.XrLine29.Name = "XrLine29"
        '
        'XrLabel87
        '
        resources.ApplyResources(Me.XrLabel87, "XrLabel87")
        Me.XrLabel87.Name = "XrLabel87"
        Me.XrLabel87.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel87.StylePriority.UseFont = False
        Me.XrLabel87.StylePriority.UseTextAlignment = False
        '
        'XrLabel88
        '
        resources.ApplyResources(Me.XrLabel88, "XrLabel88")
        Me.XrLabel88.Name = "XrLabel88"
        Me.XrLabel88.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel88.StylePriority.UseFont = False
        Me.XrLabel88.StylePriority.UseTextAlignment = False
        '
        'XrLabel89
        '
        resources.ApplyResources(Me.XrLabel89, "XrLabel89")
        Me.XrLabel89.Name = "XrLabel89"
        Me.XrLabel89.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel89.StylePriority.UseFont = False
        '
        'ReportFooter9
        '
        Me.ReportFooter9.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine30})
        resources.ApplyResources(Me.ReportFooter9, "ReportFooter9")
        Me.ReportFooter9.Name = "ReportFooter9"
        '
        'XrLine30
        '
        resources.ApplyResources(Me.XrLine30, "XrLine30")
        Me.XrLine30.Name = "XrLine30"
        '
        'XR_Facture
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.ReportHeader, Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader, Me.DetailReport_MDOSansGroupe, Me.ReportFooter1, Me.DetailReport_DEPSansGroupe, Me.DetailReport_AJUSansGroupe, Me.DetailReport_MDOSommaire, Me.DetailReport_DEPSommaire, Me.DetailReport_AJUSommaire, Me.DetailReport_MDOAvecGroupe, Me.DetailReport_PIECESSansGroupe, Me.DetailReport_PIECESSommaire})
        Me.Version = "10.1"
        CType(Me.DS_CompilTempsClient1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
