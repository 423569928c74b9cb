' Shows a countdown dialog that shuts Windows down when its timer reaches zero or when OK is
' pressed, while Cancel writes a registry flag and closes it. Load starts the timer, and each tick
' lowers the count and refreshes the label.
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Class dlgSut
    Dim cxbRegKey As RegistryKey
    ''' <summary>
    ''' Seconds left before shutdown; it starts at 30 and drops by one per tick.
    ''' </summary>
    Dim count As Integer
    Sub New()
        count = 30
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub dlgSut_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        lblShut.Text = "Shutdown in " + count.ToString + " seconds..."
    End Sub

    Private Sub dlgSut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        Me.BringToFront()
        Me.TopMost = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Without the key or the right to write it, Cancel still stops the countdown.
        Try
            ' If the key is absent, OpenSubKey returns Nothing, so SetValue throws and the Catch
            ' swallows the error.
            cxbRegKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\MelnoLix\ConvertXBatch", True)
            cxbRegKey.SetValue("NoShutdown", "True")
            cxbRegKey.Flush()
        Catch ex As Exception
        End Try
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        shutDown()

    End Sub
    Public Sub shutDown()
        ' Runs the Windows shutdown command, where /s asks for power-off rather than restart.
        System.Diagnostics.Process.Start("Shutdown", "/s")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        count = count - 1
        lblShut.Text = "Shutdown in " + count.ToString + " seconds..."
        ' With a start of 30, the thirtieth tick reaches 0; only exact equality triggers shutdown,
        ' so later negative counts do not repeat it.
        If count = 0 Then
            shutDown()
        End If
    End Sub
End Class
