' Shows the trial status and accepts a name and registration number. When the number equals the
' one generated from the name, both values are stored under the current user's registry key, the
' shared registration flag and name are set, and the form closes.
Imports Microsoft.Win32

Public Class frmRegister

    Private Sub frmRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The day count is inclusive: installing today gives 0 + 1 = day 1, so the trial is
        ' reported as over from day 16 onward.
        If DateDiff(DateInterval.Day, InsDate, Today()) + 1 > 15 Then
            lblMsg.Text = "Your 15 days free trial period is over"
            lblMsg.ForeColor = Color.Red
        Else
            lblMsg.Text = "This is day " & DateDiff(DateInterval.Day, InsDate, Today()) + 1 & " of your 15 days trial"
            lblMsg.ForeColor = Color.Blue
        End If
        txtName.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        ' This is an exact string comparison, so stray spaces in either box make an otherwise
        ' valid number fail.
        If KeyGen(txtName.Text) = txtRegNo.Text Then
            SetRegValue(Registry.CurrentUser, "Software\Landaren\SnapLogger", "Name", txtName.Text)
            SetRegValue(Registry.CurrentUser, "Software\Landaren\SnapLogger", "RegNo", txtRegNo.Text)
            MsgBox("Registration successful! Thank you for buying Landaren SnapLogger!", MsgBoxStyle.Information)
            ' These lines update the shared state for the running session, on top of the stored
            ' registry values.
            Registered = True
            RegisteredName = txtName.Text
            Me.Close()
        Else
            MsgBox("Invalid Registration Number! " & vbCrLf & "Please verify the name and the registration number and try again", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub btnBuyNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuyNow.Click
        ' The order page opens with the system's default handler for that address.
        Process.Start("http://www.landaren.com/SnapLogger/Order.aspx?o=SnapLoggerRegister")
    End Sub
End Class
