Namespace Configuration_Manager_TRIAL
Partial Class frmTaskProperties
    Inherits System.Windows.Forms.Form

End Class
End Namespace
