''' <summary>
''' Opens the activity screen from the main window's menu and checks, through the sqlite3 shell,
''' what its Ajouter and Supprimer buttons write to the Activite table, what its grid lists and
''' which message box texts it raises.
''' </summary>
Public Class ActivityScreenTests
    Inherits ScreenTest

    Private Function OpenActivities() As winActivity
        Return Open(Of winActivity)(Main.btnActivity)
    End Function

    Private Sub Add(ByVal screen As winActivity, ByVal name As String)
        screen.tbxName.Text = name
        screen.btnNewActivity.PerformClick()
    End Sub

    <Fact>
    Public Sub ListsTheActivitiesOfTheDatabase()
        Sql("INSERT INTO Activite VALUES('nat', 'Natation'), ('ten', 'Tennis')")

        Assert.Equal("Natation / Tennis", Rows(OpenActivities().dgvActivities))
        ' No file held open on the database shows that filling the grid released its connection.
        Assert.Equal(0, OpenConnections())
    End Sub

    <Fact>
    Public Sub AjouterAddsTheActivityUnderItsThreeLetterCode()
        Dim screen = OpenActivities()

        Add(screen, "Natation")
        Add(screen, "Yo")

        ' The code is the name's first three letters in lower case, padded with a space when
        ' shorter: "Yo" gives "yo ".
        Assert.Equal("nat|Natation / yo |Yo", Sql("SELECT codeActivite, nomActivite FROM Activite"))
        Assert.Equal("Natation / Yo", Rows(screen.dgvActivities))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AjouterRefusesAnEmptyNameAndANameWhoseCodeExists()
        Dim screen = OpenActivities()
        Add(screen, "Natation")

        ' Natura would get the code nat, which Natation already holds, so it is refused before the
        ' empty name.
        Add(screen, "Natura")
        Add(screen, "")

        Assert.Equal({"Ajout impossible: l'activité existe déjà", "Saisissez un nom pour l'activité"}, Messages)
        Assert.Equal("nat|Natation", Sql("SELECT codeActivite, nomActivite FROM Activite"))
    End Sub

    <Fact>
    Public Sub SupprimerDeletesTheSelectedActivityUntilNoneIsLeft()
        Sql("INSERT INTO Activite VALUES('nat', 'Natation'), ('ten', 'Tennis')")
        Dim screen = OpenActivities()

        screen.dgvActivities.CurrentCell = screen.dgvActivities(0, 1)
        screen.btnDeleteActivity.PerformClick()
        Assert.Equal("nat|Natation", Sql("SELECT * FROM Activite"))
        Assert.Equal("Natation", Rows(screen.dgvActivities))

        ' The first click removes Natation, the one row left; the second finds an empty table and
        ' only raises the message.
        screen.btnDeleteActivity.PerformClick()
        screen.btnDeleteActivity.PerformClick()
        Assert.Equal("", Sql("SELECT * FROM Activite"))
        Assert.Equal({"Suppression impossible: aucune activité à supprimer"}, Messages)
    End Sub
End Class
