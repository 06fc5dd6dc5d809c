Option Explicit On
Option Strict On

''' <summary>
''' Main MDI window whose menu opens one child screen at a time.
''' </summary>
Public Class ALTATOR
#Region "Gestion de la fenêtre"

#End Region

    ''' <summary>
    ''' Cette fonction permet de fermer toutes les fenêtres
    ''' empêchant ainsi la modification de certaines données
    ''' </summary>
    Private Sub ClearAllWin()
        'fermer les fenêtres
        winMember.Close()
        ' Both child windows are closed before either is shown, so at most one of them is open
        ' inside this window.
        winActivity.Close()
    End Sub

#Region "Gestion du menu"
    Private Sub btnQuit_Click(sender As System.Object, e As System.EventArgs) Handles btnQuit.Click
        Me.Close()
    End Sub

    Private Sub btnMember_Click(sender As System.Object, e As System.EventArgs) Handles btnMember.Click
        'fermer toutes les autres fenêtres
        ClearAllWin()
        ' Setting MdiParent before Show keeps the screen inside this window instead of opening a
        ' separate top-level window.
        winMember.MdiParent = Me
        winMember.Show()
    End Sub

    Private Sub btnActivity_Click(sender As System.Object, e As System.EventArgs) Handles btnActivity.Click
        'fermer toutes les autres fenêtres
        ClearAllWin()
        winActivity.MdiParent = Me
        winActivity.Show()
    End Sub
#End Region

    Public Sub ALTATOR_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
