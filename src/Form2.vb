''' <summary>
''' The reference window that 参照 (Button5) on Form1 shows beside the print sizes.
''' </summary>
Public Class Form2

End Class
