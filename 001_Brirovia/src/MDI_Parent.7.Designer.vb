Partial Class MDI_Parent
    Inherits DevComponents.DotNetBar.Office2007Form

End Class
