''' <summary>
''' Loads the proxy, port and passive flag from My.Settings into the controls, writes them back only
''' on OK, and closes with a matching DialogResult.
''' </summary>
Public Class frmConfig

    Private Sub frmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtProxy.Text = My.Settings.Proxy
        txtPort.Text = My.Settings.Port.ToString
        ' A stored port of 0 shows as an empty box, which cmdOK saves back as 0.
        If txtPort.Text = "0" Then txtPort.Text = ""
        chkPassiv.Checked = My.Settings.Passiv

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            My.Settings.Proxy = txtProxy.Text
            ' Text that IsNumeric accepts but CInt cannot fit in an Integer throws, and the Catch
            ' below handles it.
            If IsNumeric(txtPort.Text) = True Then
                My.Settings.Port = CInt(txtPort.Text)
            Else
                My.Settings.Port = 0
            End If

            My.Settings.Passiv = chkPassiv.Checked
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' On error the form stays open, but Proxy may already hold the new text.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
