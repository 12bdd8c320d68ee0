''' <summary>
''' The crop frame. Form1 moves it with the mouse and sizes it; what it holds of the photo is saved.
''' </summary>
Public Class UserControlBox
    Inherits UserControl
End Class
