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
    Private WithEvents PicBox0 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox1 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox2 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox3 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox4 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox5 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox6 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox7 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox8 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox9 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox10 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox11 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox12 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox13 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox14 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox15 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox16 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox17 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox18 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox19 As System.Windows.Forms.PictureBox
    Private WithEvents PicBox20 As System.Windows.Forms.PictureBox

End Class
