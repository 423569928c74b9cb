' Stores a priority choice in the machine-wide registry. Load opens a writable subkey of
' HKEY_LOCAL_MACHINE and keeps it in a field. OK turns the combo box index 0–6 into the text
' "1"–"7" under "cPrior", flushes it, then closes with OK. Cancel closes without writing.
Imports Microsoft.Win32

Public Class frmPrior
    Dim cxbRegKey As Microsoft.Win32.RegistryKey

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The stored value is the index plus one, so index 3 stores "4". An index outside 0–6,
        ' such as -1 when nothing is selected, writes nothing but still reaches the flush.
        Select Case cmbPrior.SelectedIndex
            Case 0
                cxbRegKey.SetValue("cPrior", "1")
            Case 1
                cxbRegKey.SetValue("cPrior", "2")
            Case 2
                cxbRegKey.SetValue("cPrior", "3")
            Case 3
                cxbRegKey.SetValue("cPrior", "4")
            Case 4
                cxbRegKey.SetValue("cPrior", "5")
            Case 5
                cxbRegKey.SetValue("cPrior", "6")
            Case 6
                cxbRegKey.SetValue("cPrior", "7")
        End Select

        cxbRegKey.Flush()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmPrior_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opened with write access so that btnOK_Click can call SetValue on it.
        cxbRegKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\MelnoLix\ConvertXBatch", True)
    End Sub
End Class
