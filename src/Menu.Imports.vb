Imports Draviro.BRAVEBEX_DLL_NET
Imports Draviro.CommonComm
Imports Draviro.Languages

Partial Public Class Menu
    Inherits System.Windows.Forms.Form

End Class
