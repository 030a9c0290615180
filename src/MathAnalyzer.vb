' Declares a module for graph-drawing math whose only region holds no members.
Imports SlideRuleDesigner

Module MathAnalyzer

#Region "グラフの描画に必要な数学処理"

#End Region

End Module
