' Part of the main form that wires the lblSWC label's Click event to a handler.
Imports System.Drawing.Drawing2D
Imports C1.Win.C1FlexGrid

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub lblSWC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSWC.Click

    End Sub

End Class
