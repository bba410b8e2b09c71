''' <summary>
''' The object frmControlPanel keeps for its property grid. The panel reads and sets none of its
''' members, so it has none.
''' </summary>
Public Class clsControlBind
End Class
