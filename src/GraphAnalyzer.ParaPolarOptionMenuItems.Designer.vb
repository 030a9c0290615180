Partial Class GraphAnalyzer
    Inherits System.Windows.Forms.Form

    Friend WithEvents MnuParaRootY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuParaXMax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuParaXMin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuParaXMaxMin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuParaYMax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuParaYMin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuParaYMaxMin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuParaCalcX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuParaCalcY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuParaCalcFromT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPolarFormula As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPolarColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPolarDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuPolarAddFormula As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPolarAddColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuPolarRootX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPolarRootY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPolarOrigin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuPolarXMax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPolarXMin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPolarXMaxMin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuPolarYMax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPolarYMin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPolarYMaxMin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuPolarCalcX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPolarCalcY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPolarCalcT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPolarCalcR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuNegativeAddFormula As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuNegativeAddColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOptionOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuOptionUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOptionDown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOptionRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOptionLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator

End Class
