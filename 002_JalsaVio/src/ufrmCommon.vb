' The base form of the program's windows.
Public Class ufrmCommon
    Inherits System.Windows.Forms.Form
End Class
