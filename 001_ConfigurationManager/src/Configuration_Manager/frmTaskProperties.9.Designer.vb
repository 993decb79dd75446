Namespace Configuration_Manager
Partial Class frmTaskProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
End Namespace
