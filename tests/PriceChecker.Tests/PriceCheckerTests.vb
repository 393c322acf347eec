Imports System.Reflection
Imports Price_Checker.My

' Drives the price checker's own forms against the SQL Server stand-in (started by .ci/run), on a database of its own.
Public Class PriceCheckerTests

    Shared Sub New()
        With MySettings.Default
            .TCP = False : .FTP = False
            .Server = "127.0.0.1,1433" : .Authentication = "SQL Server Authentication"
            .UserID = "sa" : .Password = "123456" : .DBName = "PriceCheckerTest"
        End With
    End Sub

    ' Runs act while a timer closes each message box the program shows; returns their texts.
    Private Shared Function Dialogs(act As Action) As List(Of String)
        Dim seen As New List(Of String)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                       seen.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                       f.Close()
                                   Next
                               End Sub
            t.Start()
            act()
        End Using
        Return seen
    End Function

    ' Raises a control's event the way WinForms does, through its protected On<Event> method.
    Private Shared Sub Raise(c As Control, onEvent As String, e As EventArgs)
        c.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Shared Function Scan(code As String) As List(Of String)
        Dim b = MyProject.Forms.Barang
        b.Show()
        b.txtKodeBrg.Text = code
        Return Dialogs(Sub() Raise(b.txtKodeBrg, "OnKeyDown", New KeyEventArgs(Keys.Enter)))
    End Function

    <Fact>
    Public Sub UnknownCodeSaysNotFoundAndClears()
        Dim b = MyProject.Forms.Barang
        Dim msgs = Scan("NOPE")
        Assert.Equal({"Barang Tidak Ditemukan"}, msgs)
        Assert.Equal("", b.txtNama.Text)
        Assert.Equal("", b.txtKodeBrg2.Text)
    End Sub
End Class
