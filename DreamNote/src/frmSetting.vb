''' <summary>
''' Declares the class with no members of its own defined here.
''' </summary>
Public Class frmSetting

End Class
