Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Main))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.ClientsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.PostesTravailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DepartementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuartsDeTravailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.TypesDeProjetsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProjetsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.PiècesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FournisseursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SecuriteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.NiveauxAccesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UsagersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.VerouillerMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PersonnalisationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LangueToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AvertissementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.MessagerieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AvertissementsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.SauvegardeBaseDeDonnéesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestaurationBaseDeDonnéesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AideToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.CommentEffectuerLaSaisieDeFeuillesDeTempsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommentCréerDesFacturesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommentCréerUnProjetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommentCréerUnGroupeDeProjetsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommentCréerDesMessagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommentConfigurerLaGestionDesUsagersSécuritéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ÀProposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VérifierLesMisesÀJourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SoumettreUnProblèmeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuDemoActivationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonFwd = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButtonRwd = New System.Windows.Forms.ToolStripButton
        Me.TimerVerouillage = New System.Windows.Forms.Timer(Me.components)
        Me.TimerVerifActivite = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TimerVerifAvert = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAvertFlash = New System.Windows.Forms.Timer(Me.components)
        Me.TimerVerifAvertSemaine = New System.Windows.Forms.Timer(Me.components)
        Me.V_COMPILTEMPSPROJETSTableAdapter = New SelsaTor.DS_CompilTempsClientTableAdapters.V_COMPILTEMPSPROJETSTableAdapter
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurationToolStripMenuItem, Me.SecuriteToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.AideToolStripMenuItem, Me.MnuDemoActivationToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmployesToolStripMenuItem1, Me.ToolStripMenuItem4, Me.ClientsToolStripMenuItem, Me.ToolStripMenuItem3, Me.PostesTravailToolStripMenuItem, Me.DepartementsToolStripMenuItem, Me.QuartsDeTravailToolStripMenuItem, Me.ToolStripMenuItem1, Me.TypesDeProjetsToolStripMenuItem, Me.ProjetsToolStripMenuItem, Me.ToolStripSeparator11, Me.ToolStripMenuItem9, Me.PiècesToolStripMenuItem, Me.FournisseursToolStripMenuItem})
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        resources.ApplyResources(Me.ConfigurationToolStripMenuItem, "ConfigurationToolStripMenuItem")
        '
        'EmployesToolStripMenuItem1
        '
        Me.EmployesToolStripMenuItem1.Name = "EmployesToolStripMenuItem1"
        resources.ApplyResources(Me.EmployesToolStripMenuItem1, "EmployesToolStripMenuItem1")
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
        '
        'ClientsToolStripMenuItem
        '
        Me.ClientsToolStripMenuItem.Name = "ClientsToolStripMenuItem"
        resources.ApplyResources(Me.ClientsToolStripMenuItem, "ClientsToolStripMenuItem")
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
        '
        'PostesTravailToolStripMenuItem
        '
        Me.PostesTravailToolStripMenuItem.Name = "PostesTravailToolStripMenuItem"
        resources.ApplyResources(Me.PostesTravailToolStripMenuItem, "PostesTravailToolStripMenuItem")
        '
        'DepartementsToolStripMenuItem
        '
        Me.DepartementsToolStripMenuItem.Name = "DepartementsToolStripMenuItem"
        resources.ApplyResources(Me.DepartementsToolStripMenuItem, "DepartementsToolStripMenuItem")
        '
        'QuartsDeTravailToolStripMenuItem
        '
        Me.QuartsDeTravailToolStripMenuItem.Name = "QuartsDeTravailToolStripMenuItem"
        resources.ApplyResources(Me.QuartsDeTravailToolStripMenuItem, "QuartsDeTravailToolStripMenuItem")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'TypesDeProjetsToolStripMenuItem
        '
        Me.TypesDeProjetsToolStripMenuItem.Name = "TypesDeProjetsToolStripMenuItem"
        resources.ApplyResources(Me.TypesDeProjetsToolStripMenuItem, "TypesDeProjetsToolStripMenuItem")
        '
        'ProjetsToolStripMenuItem
        '
        Me.ProjetsToolStripMenuItem.Name = "ProjetsToolStripMenuItem"
        resources.ApplyResources(Me.ProjetsToolStripMenuItem, "ProjetsToolStripMenuItem")
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        resources.ApplyResources(Me.ToolStripMenuItem9, "ToolStripMenuItem9")
        '
        'PiècesToolStripMenuItem
        '
        Me.PiècesToolStripMenuItem.Name = "PiècesToolStripMenuItem"
        resources.ApplyResources(Me.PiècesToolStripMenuItem, "PiècesToolStripMenuItem")
        '
        'FournisseursToolStripMenuItem
        '
        Me.FournisseursToolStripMenuItem.Name = "FournisseursToolStripMenuItem"
        resources.ApplyResources(Me.FournisseursToolStripMenuItem, "FournisseursToolStripMenuItem")
        '
        'SecuriteToolStripMenuItem
        '
        Me.SecuriteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripSeparator6, Me.NiveauxAccesToolStripMenuItem, Me.UsagersToolStripMenuItem, Me.ToolStripSeparator5, Me.VerouillerMenuItem})
        Me.SecuriteToolStripMenuItem.Name = "SecuriteToolStripMenuItem"
        resources.ApplyResources(Me.SecuriteToolStripMenuItem, "SecuriteToolStripMenuItem")
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'NiveauxAccesToolStripMenuItem
        '
        Me.NiveauxAccesToolStripMenuItem.Name = "NiveauxAccesToolStripMenuItem"
        resources.ApplyResources(Me.NiveauxAccesToolStripMenuItem, "NiveauxAccesToolStripMenuItem")
        '
        'UsagersToolStripMenuItem
        '
        Me.UsagersToolStripMenuItem.Name = "UsagersToolStripMenuItem"
        resources.ApplyResources(Me.UsagersToolStripMenuItem, "UsagersToolStripMenuItem")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'VerouillerMenuItem
        '
        Me.VerouillerMenuItem.Name = "VerouillerMenuItem"
        resources.ApplyResources(Me.VerouillerMenuItem, "VerouillerMenuItem")
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParametresToolStripMenuItem, Me.PersonnalisationToolStripMenuItem, Me.LangueToolStripMenuItem1, Me.AvertissementsToolStripMenuItem, Me.ToolStripMenuItem7, Me.ToolStripMenuItem6, Me.MessagerieToolStripMenuItem, Me.AvertissementsToolStripMenuItem1, Me.ToolStripSeparator9, Me.SauvegardeBaseDeDonnéesToolStripMenuItem, Me.RestaurationBaseDeDonnéesToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        resources.ApplyResources(Me.OptionsToolStripMenuItem, "OptionsToolStripMenuItem")
        '
        'ParametresToolStripMenuItem
        '
        Me.ParametresToolStripMenuItem.Name = "ParametresToolStripMenuItem"
        resources.ApplyResources(Me.ParametresToolStripMenuItem, "ParametresToolStripMenuItem")
        '
        'PersonnalisationToolStripMenuItem
        '
        Me.PersonnalisationToolStripMenuItem.Name = "PersonnalisationToolStripMenuItem"
        resources.ApplyResources(Me.PersonnalisationToolStripMenuItem, "PersonnalisationToolStripMenuItem")
        '
        'LangueToolStripMenuItem1
        '
        Me.LangueToolStripMenuItem1.Name = "LangueToolStripMenuItem1"
        resources.ApplyResources(Me.LangueToolStripMenuItem1, "LangueToolStripMenuItem1")
        '
        'AvertissementsToolStripMenuItem
        '
        Me.AvertissementsToolStripMenuItem.Name = "AvertissementsToolStripMenuItem"
        resources.ApplyResources(Me.AvertissementsToolStripMenuItem, "AvertissementsToolStripMenuItem")
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        resources.ApplyResources(Me.ToolStripMenuItem7, "ToolStripMenuItem7")
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        resources.ApplyResources(Me.ToolStripMenuItem6, "ToolStripMenuItem6")
        '
        'MessagerieToolStripMenuItem
        '
        Me.MessagerieToolStripMenuItem.Name = "MessagerieToolStripMenuItem"
        resources.ApplyResources(Me.MessagerieToolStripMenuItem, "MessagerieToolStripMenuItem")
        '
        'AvertissementsToolStripMenuItem1
        '
        Me.AvertissementsToolStripMenuItem1.Name = "AvertissementsToolStripMenuItem1"
        resources.ApplyResources(Me.AvertissementsToolStripMenuItem1, "AvertissementsToolStripMenuItem1")
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'SauvegardeBaseDeDonnéesToolStripMenuItem
        '
        Me.SauvegardeBaseDeDonnéesToolStripMenuItem.Name = "SauvegardeBaseDeDonnéesToolStripMenuItem"
        resources.ApplyResources(Me.SauvegardeBaseDeDonnéesToolStripMenuItem, "SauvegardeBaseDeDonnéesToolStripMenuItem")
        '
        'RestaurationBaseDeDonnéesToolStripMenuItem
        '
        Me.RestaurationBaseDeDonnéesToolStripMenuItem.Name = "RestaurationBaseDeDonnéesToolStripMenuItem"
        resources.ApplyResources(Me.RestaurationBaseDeDonnéesToolStripMenuItem, "RestaurationBaseDeDonnéesToolStripMenuItem")
        '
        'AideToolStripMenuItem
        '
        Me.AideToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AideToolStripMenuItem1, Me.ToolStripMenuItem8, Me.ToolStripSeparator2, Me.ÀProposToolStripMenuItem, Me.VérifierLesMisesÀJourToolStripMenuItem, Me.SoumettreUnProblèmeToolStripMenuItem})
        Me.AideToolStripMenuItem.Name = "AideToolStripMenuItem"
        resources.ApplyResources(Me.AideToolStripMenuItem, "AideToolStripMenuItem")
        '
        'AideToolStripMenuItem1
        '
        Me.AideToolStripMenuItem1.Name = "AideToolStripMenuItem1"
        resources.ApplyResources(Me.AideToolStripMenuItem1, "AideToolStripMenuItem1")
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommentEffectuerLaSaisieDeFeuillesDeTempsToolStripMenuItem, Me.CommentCréerDesFacturesToolStripMenuItem, Me.CommentCréerUnProjetToolStripMenuItem, Me.CommentCréerUnGroupeDeProjetsToolStripMenuItem, Me.CommentCréerDesMessagesToolStripMenuItem, Me.CommentConfigurerLaGestionDesUsagersSécuritéToolStripMenuItem})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        resources.ApplyResources(Me.ToolStripMenuItem8, "ToolStripMenuItem8")
        '
        'CommentEffectuerLaSaisieDeFeuillesDeTempsToolStripMenuItem
        '
        Me.CommentEffectuerLaSaisieDeFeuillesDeTempsToolStripMenuItem.Name = "CommentEffectuerLaSaisieDeFeuillesDeTempsToolStripMenuItem"
        resources.ApplyResources(Me.CommentEffectuerLaSaisieDeFeuillesDeTempsToolStripMenuItem, "CommentEffectuerLaSaisieDeFeuillesDeTempsToolStripMenuItem")
        '
        'CommentCréerDesFacturesToolStripMenuItem
        '
        Me.CommentCréerDesFacturesToolStripMenuItem.Name = "CommentCréerDesFacturesToolStripMenuItem"
        resources.ApplyResources(Me.CommentCréerDesFacturesToolStripMenuItem, "CommentCréerDesFacturesToolStripMenuItem")
        '
        'CommentCréerUnProjetToolStripMenuItem
        '
        Me.CommentCréerUnProjetToolStripMenuItem.Name = "CommentCréerUnProjetToolStripMenuItem"
        resources.ApplyResources(Me.CommentCréerUnProjetToolStripMenuItem, "CommentCréerUnProjetToolStripMenuItem")
        '
        'CommentCréerUnGroupeDeProjetsToolStripMenuItem
        '
        Me.CommentCréerUnGroupeDeProjetsToolStripMenuItem.Name = "CommentCréerUnGroupeDeProjetsToolStripMenuItem"
        resources.ApplyResources(Me.CommentCréerUnGroupeDeProjetsToolStripMenuItem, "CommentCréerUnGroupeDeProjetsToolStripMenuItem")
        '
        'CommentCréerDesMessagesToolStripMenuItem
        '
        Me.CommentCréerDesMessagesToolStripMenuItem.Name = "CommentCréerDesMessagesToolStripMenuItem"
        resources.ApplyResources(Me.CommentCréerDesMessagesToolStripMenuItem, "CommentCréerDesMessagesToolStripMenuItem")
        '
        'CommentConfigurerLaGestionDesUsagersSécuritéToolStripMenuItem
        '
        Me.CommentConfigurerLaGestionDesUsagersSécuritéToolStripMenuItem.Name = "CommentConfigurerLaGestionDesUsagersSécuritéToolStripMenuItem"
        resources.ApplyResources(Me.CommentConfigurerLaGestionDesUsagersSécuritéToolStripMenuItem, "CommentConfigurerLaGestionDesUsagersSécuritéToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ÀProposToolStripMenuItem
        '
        Me.ÀProposToolStripMenuItem.Name = "ÀProposToolStripMenuItem"
        resources.ApplyResources(Me.ÀProposToolStripMenuItem, "ÀProposToolStripMenuItem")
        '
        'VérifierLesMisesÀJourToolStripMenuItem
        '
        Me.VérifierLesMisesÀJourToolStripMenuItem.Name = "VérifierLesMisesÀJourToolStripMenuItem"
        resources.ApplyResources(Me.VérifierLesMisesÀJourToolStripMenuItem, "VérifierLesMisesÀJourToolStripMenuItem")
        '
        'SoumettreUnProblèmeToolStripMenuItem
        '
        Me.SoumettreUnProblèmeToolStripMenuItem.Name = "SoumettreUnProblèmeToolStripMenuItem"
        resources.ApplyResources(Me.SoumettreUnProblèmeToolStripMenuItem, "SoumettreUnProblèmeToolStripMenuItem")
        '
        'MnuDemoActivationToolStripMenuItem
        '
        Me.MnuDemoActivationToolStripMenuItem.Name = "MnuDemoActivationToolStripMenuItem"
        resources.ApplyResources(Me.MnuDemoActivationToolStripMenuItem, "MnuDemoActivationToolStripMenuItem")
        '
        'FlowLayoutPanel1
        '
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        resources.ApplyResources(Me.ToolStripMenuItem5, "ToolStripMenuItem5")
        '
        'ToolStripButton1
        '
        resources.ApplyResources(Me.ToolStripButton1, "ToolStripButton1")
        Me.ToolStripButton1.Name = "ToolStripButton1"
        '
        'ToolStripButton3
        '
        resources.ApplyResources(Me.ToolStripButton3, "ToolStripButton3")
        Me.ToolStripButton3.Name = "ToolStripButton3"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripButton5, Me.ToolStripSeparator1, Me.ToolStripButton8, Me.ToolStripSeparator10, Me.ToolStripButton4, Me.ToolStripSeparator7, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton6, Me.ToolStripSeparator4, Me.ToolStripButton3, Me.ToolStripSeparator3, Me.ToolStripButtonFwd, Me.ToolStripLabel1, Me.ToolStripButtonRwd})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'ToolStripButton2
        '
        resources.ApplyResources(Me.ToolStripButton2, "ToolStripButton2")
        Me.ToolStripButton2.Name = "ToolStripButton2"
        '
        'ToolStripButton9
        '
        resources.ApplyResources(Me.ToolStripButton9, "ToolStripButton9")
        Me.ToolStripButton9.Name = "ToolStripButton9"
        '
        'ToolStripButton10
        '
        resources.ApplyResources(Me.ToolStripButton10, "ToolStripButton10")
        Me.ToolStripButton10.Name = "ToolStripButton10"
        '
        'ToolStripButton5
        '
        resources.ApplyResources(Me.ToolStripButton5, "ToolStripButton5")
        Me.ToolStripButton5.Name = "ToolStripButton5"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ToolStripButton8
        '
        resources.ApplyResources(Me.ToolStripButton8, "ToolStripButton8")
        Me.ToolStripButton8.Name = "ToolStripButton8"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'ToolStripButton4
        '
        resources.ApplyResources(Me.ToolStripButton4, "ToolStripButton4")
        Me.ToolStripButton4.Name = "ToolStripButton4"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'ToolStripButton7
        '
        resources.ApplyResources(Me.ToolStripButton7, "ToolStripButton7")
        Me.ToolStripButton7.Name = "ToolStripButton7"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'ToolStripButton6
        '
        resources.ApplyResources(Me.ToolStripButton6, "ToolStripButton6")
        Me.ToolStripButton6.Name = "ToolStripButton6"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'ToolStripButtonFwd
        '
        Me.ToolStripButtonFwd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.ToolStripButtonFwd, "ToolStripButtonFwd")
        Me.ToolStripButtonFwd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonFwd.Name = "ToolStripButtonFwd"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        Me.ToolStripLabel1.Tag = MultiLang._126
        '
        'ToolStripButtonRwd
        '
        Me.ToolStripButtonRwd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.ToolStripButtonRwd, "ToolStripButtonRwd")
        Me.ToolStripButtonRwd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonRwd.Name = "ToolStripButtonRwd"
        '
        'TimerVerouillage
        '
        Me.TimerVerouillage.Interval = 1000
        '
        'TimerVerifActivite
        '
        Me.TimerVerifActivite.Interval = 500
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TimerVerifAvert
        '
        Me.TimerVerifAvert.Enabled = True
        Me.TimerVerifAvert.Interval = 10000
        '
        'TimerAvertFlash
        '
        Me.TimerAvertFlash.Interval = 500
        '
        'TimerVerifAvertSemaine
        '
        Me.TimerVerifAvertSemaine.Enabled = True
        Me.TimerVerifAvertSemaine.Interval = 60000
        '
        'V_COMPILTEMPSPROJETSTableAdapter
        '
        Me.V_COMPILTEMPSPROJETSTableAdapter.ClearBeforeFill = True
        '
        'Frm_Main
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Frm_Main"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SecuriteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel

End Class
