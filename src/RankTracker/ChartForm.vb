' Declares the ChartForm class, which has no members, next to the charting library's WinForms
' namespace.
Imports dotnetCHARTING.WinForms
Namespace RankTracker
Public Class ChartForm

End Class

End Namespace
