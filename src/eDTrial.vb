''' <summary>
''' Trial form that main() runs while Version is "Trial". It shows the days left of the 30-day
''' trial, counted from the stored Start Date (keyValue2), and opens the menu until EndOfTrial.
''' </summary>
Public Class eDTrial

    Private Sub eDTrial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If EndOfTrial Then
            ' The trial has ended: the Continue button stays off, so there is no way to the menu
            Label1.Text = "Your 30 day trial of quaroDex Backup has ended."
            Button1.Enabled = False
        Else
            Label1.Text = "You have " & 30 - DateDiff(DateInterval.Day, keyValue2, Now) & " days left in your 30 day trial."
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
        feDmenu.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
