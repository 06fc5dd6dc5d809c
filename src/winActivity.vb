''' <summary>
''' Window listing activity names in a one-column read-only grid. Every add or delete reloads the
''' whole grid.
''' </summary>
Public Class winActivity

    ' Actualisation du contrôle datagrid pour affichage des données à partir de la BD
    Private Sub Updatedgv()

        Dim data As OleDb.OleDbDataReader  ' data est un objet DataReader ADO.NET
        Dim i As Integer = 1, LimitRow As Integer          ' LimitRow: variable contenant le nombre limite de lignes

        ' Fonction GetActivities qui retourne le DataReader
        data = GetActivities()

        ' Fonction SQLScalarQuery qui retourne un integer contenant un nombre
        LimitRow = SQLScalarQuery("SELECT COUNT(Activite.codeActivite) FROM Activite")

        'Forcer le contrôle à n'afficher qu'une colonne et une ligne
        dgvActivities.ColumnCount = 1
        ' With an empty table the loop never runs, so this single empty row stays, and the delete
        ' check relies on it.
        dgvActivities.RowCount = 1

        ' Forcer ce contrôle avec une valeur nulle de manière a ce que la première requette fonctionne
        dgvActivities.Item(0, 0).Value = Nothing

        ' Move to the first row before the loop. The loop runs on the COUNT result, not on what
        ' Read returns: with a count of 3, grid rows 0 to 2 are filled.
        data.Read()
        ' Boucle de remplissage du contrôle datagrid: boucle tant que i<=LimitRow
        Do While i <= LimitRow

            ' Rajout d'une ligne à chaque fois dans le contrôle datagrid
            dgvActivities.RowCount = i

            ' Affectation de la ligne à la valeur lue
            dgvActivities.Item(0, i - 1).Value = data.Item(0).ToString()
            ' Incrémentation de i à chaque lecture d'une ligne
            i = i + 1
            data.Read()
        Loop
        data.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        ' The title bar has no control box, so this button is the on-screen way to close.
        Me.Close()

    End Sub

    Private Sub btnDeleteActivity_Click(sender As Object, e As EventArgs) Handles btnDeleteActivity.Click

        ' An empty cell means the table had no rows when the grid was filled.
        If dgvActivities.CurrentCell.Value = Nothing Then

            ' Vérification s'il y a encore des lignes disponibles sur la grille
            ' L'utilisateur ne choisi aucune case (autre que l'en-tête)
            MsgBox("Suppression impossible: aucune activité à supprimer")

        Else

            ' On passe la valeure contenue dans la case choisie par l'utilisateur comme paramètre à la fonction DeleteActivity()
            DeleteActivity(dgvActivities.CurrentCell.Value)
            ' Actualisation du contrôle dgvActivities
            Updatedgv()
        End If


    End Sub

    Private Sub btnNewActivity_Click(sender As Object, e As EventArgs) Handles btnNewActivity.Click
        ' Vérification que la saisie n'est pas vide
        If tbxName.Text = Nothing Then

            MsgBox("Saisissez un nom pour l'activité")
            tbxName.Focus() ' Focus sur la saisie pour correction
        Else
            ' Vérification de la longueur du nom
            If Len(tbxName.Text) > 20 Then

                ' MaxLength already caps typing at 20. This repeats the rule for the value passed
                ' to AddActivity.
                MsgBox ("Saisissez un nom de 20 caractères maximum")
            Else

                ' Ajout de la nouvelle activité à la table
                AddActivity(tbxName.Text)
                Updatedgv()
            End If
        End If

    End Sub

    Private Sub winActivity_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Updatedgv()

    End Sub
End Class
