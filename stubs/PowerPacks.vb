' Stand-in for Microsoft.VisualBasic.PowerPacks, which is not to be had here. ValteDex only
' declares fields of these two types and uses none of their members, so they stay empty and
' no shape is drawn.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
    End Class

    Public Class OvalShape
    End Class
End Namespace
