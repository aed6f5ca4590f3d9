Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents RedROr1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenGOr2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlueBOr3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmberAOr4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrangeOOr5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CyanCOr6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MagentaMOr7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurplePOr8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TealTOr9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlackBOr0ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrightnessKeyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Off0ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SlowStrobe1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FastStrobe2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Dimmest3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Dimmer4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Dim5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Moderate6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bright7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Brighter8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Brightest9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblBright As System.Windows.Forms.Label
    Friend WithEvents TriggersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbRatio As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblNoDots As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents SendDebugInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserGuideonlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnIRConnect As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnReplay As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
End Class
