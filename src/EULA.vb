Public Class EULA

    Private Sub btnAgree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgree.Click
        ' The Mortgage window is the default instance, which MortgageReport reads.
        frmMortgage.Show()
        Me.Close()
    End Sub

    Private Sub btnDisagree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisagree.Click
        ' With no window left open the program ends.
        Me.Close()
    End Sub

End Class
