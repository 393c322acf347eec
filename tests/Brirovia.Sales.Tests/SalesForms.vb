' The program's default form instances, and a key pressed in a control as the cashier presses it.
Friend Module SalesForms
    Friend ReadOnly Property App As Brirovia.My.MyProject.MyForms
        Get
            Return Brirovia.My.MyProject.Forms
        End Get
    End Property

    Friend Sub Press(c As Control, k As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
        SalesFixture.Pump()
    End Sub
End Module
