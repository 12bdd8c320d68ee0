''' <summary>
''' Derives from Control and adds nothing, so it acts as a plain Control.
''' </summary>
Public Class CustomControl1
    Inherits Control
End Class
