' Example of the controls: a frmMessageBox with an icon, two answers and a beep. Nobody at the
' screen? It answers Yes by itself after five seconds.
Module Example
    Sub Main()
        Dim box As New ZalveNex.frmMessageBox("Did the material spill in water?", "Water Reactive Material", "Yes", DialogResult.Yes, "No", DialogResult.No, 200, 120, True)
        box.MessageIcon = ZalveNex.frmMessageBox.MsgBoxIcons.lnfo
        Dim timer As New Timer With {.Interval = 5000}
        AddHandler timer.Tick, Sub() box.AcceptButton.PerformClick()
        box.AcceptButton = CType(box.Controls("btnAccept"), Button)
        timer.Start()
        Console.WriteLine("Answer: " & box.ShowDialog().ToString())
    End Sub
End Module
