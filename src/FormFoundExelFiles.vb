Option Strict Off

''' <summary>
''' Lists the open workbooks. OK or a double-click leaves the chosen FullName in Tag and closes;
''' closing without a choice leaves Tag Nothing.
''' </summary>
Public Class FormFoundExelFiles

    Public Sub New(ByVal oWorkbooks() As Object)
        InitializeComponent()

        For Each oBook As Object In oWorkbooks
            lstWorkbooks.Items.Add(oBook.FullName)
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, lstWorkbooks.DoubleClick
        If lstWorkbooks.SelectedIndex <> -1 Then
            Me.Tag = lstWorkbooks.Text
        End If
        Me.Close()
    End Sub

End Class
