Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents MnuDemoActivationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VérifierLesMisesÀJourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvertissementsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TimerVerifAvert As System.Windows.Forms.Timer
    Friend WithEvents TimerAvertFlash As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimerVerifAvertSemaine As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MessagerieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvertissementsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SoumettreUnProblèmeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommentEffectuerLaSaisieDeFeuillesDeTempsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommentCréerDesFacturesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommentCréerUnProjetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommentCréerUnGroupeDeProjetsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommentCréerDesMessagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommentConfigurerLaGestionDesUsagersSécuritéToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PiècesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FournisseursToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents V_COMPILTEMPSPROJETSTableAdapter As SelsaTor.DS_CompilTempsClientTableAdapters.V_COMPILTEMPSPROJETSTableAdapter

End Class
