Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents DatenrettungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DatenmengenUmrechnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    Friend WithEvents FarbwertErmittelnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AudioAufzeichnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScreenCaptureToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripSeparator
    Friend WithEvents LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NavCDrv17 As ToolStripButton
    Friend WithEvents NavCDrv18 As ToolStripButton
    Friend WithEvents NavCDrv19 As ToolStripButton
    Friend WithEvents NavCDrv20 As ToolStripButton
    Friend WithEvents NavCDrv21 As ToolStripButton
    Friend WithEvents NavCDrv22 As ToolStripButton
    Friend WithEvents NavCDrv23 As ToolStripButton
    Friend WithEvents NavCDrv24 As ToolStripButton
    Friend WithEvents NavCDrv25 As ToolStripButton
    Friend WithEvents NavCDrv26 As ToolStripButton
    Friend WithEvents NavCDrv27 As ToolStripButton
    Friend WithEvents nav1D As Label
    Friend WithEvents nav2D As Label
    Friend WithEvents nav1E As Label
    Friend WithEvents nav2E As Label
    Friend WithEvents Line5 As PictureBox
    Friend WithEvents SelbstdiagnoseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripSeparator
    Friend WithEvents DatenschutzerklärungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AufAktualisierungenPrüfenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OperationCenterImWebToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FeedbackSendenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewsletterAbonnierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents showMenuBar As Panel
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents SearchMenu As Panel
    Friend WithEvents ToolStrip4 As ToolStrip
    Friend WithEvents ToolStripButton12 As ToolStripButton
    Friend WithEvents ToolStripButton17 As ToolStripButton
    Friend WithEvents ToolStripButton29 As ToolStripButton
    Friend WithEvents Timer10 As Timer
End Class
