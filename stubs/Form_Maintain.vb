''' <summary>
''' Stand-in for the window of the tune-up program that the installer installs, which is not part
''' of this code: Form_Custom asks it for a maintenance run, and it does nothing.
''' </summary>
Public Class Form_Maintain
    Inherits System.Windows.Forms.Form

    Public Sub doMaint(ByVal showResult As Boolean)
    End Sub
End Class
