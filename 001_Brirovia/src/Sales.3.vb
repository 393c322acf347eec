Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

End Class
