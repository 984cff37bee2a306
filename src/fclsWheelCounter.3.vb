Partial Public Class fclsWheelCounter
    Inherits System.Windows.Forms.Form
End Class
