Partial Class GraphAnalyzer
    Inherits System.Windows.Forms.Form

    Friend WithEvents MnuOptionBroaderXY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOptionNarrowerXY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOptionBroaderX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOptionNarrowerX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOptionBroaderY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOptionNarrowerY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuOptionMoveWidely As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuOptionOpacity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuOptionScaleXY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOptionScaleLogY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOptionScaleLogX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOptionScaleLogXY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolBarUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolBarBroaderXY As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarNarrowerXY As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolBarBroaderX As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarNarrowerX As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarBroaderY As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarNarrowerY As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolBarWidely As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarNotWidely As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolBarXY As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarLogY As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarLogX As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarLogXY As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolBarOption As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarAB As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBarTransparent As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button

End Class
