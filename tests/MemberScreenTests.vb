''' <summary>
''' Seeds two members, opens the member screen from the menu and drives its buttons and grid,
''' checking the Adherent table through the sqlite3 shell, the six text fields, the grid rows and
''' which buttons are shown or enabled. Member numbers are expected to follow the grid's row
''' indexes, even after a deletion, and a name the screen rejects must add nothing.
''' </summary>
Public Class MemberScreenTests
    Inherits ScreenTest

    ''' <summary>
    ''' Lists the columns the tests compare; the insert's seventh value is not among them.
    ''' </summary>
    Private Const Members As String = "SELECT numAdh, nomAdh, prenomAdh, telAdh, mailAdh, dateNaissAdh, codeVille FROM Adherent"
    Private ReadOnly screen As winMember

    Public Sub New()
        ' The seed numbers, 0 and 1, equal the rows that Dupont and Martin take in the grid.
        Sql("INSERT INTO Adherent VALUES(0, 'Dupont', 'Jean', '0601020304', 'jean@club.fr', '01/02/1980', '01/01/2026', 'LYO'), " &
            "(1, 'Martin', 'Léa', '0605060708', 'lea@club.fr', '03/04/1990', '01/01/2026', 'PAR')")
        screen = Open(Of winMember)(Main.btnMember)
    End Sub

    Private Sub ClickRow(ByVal row As Integer)
        screen.dgvMembers.CurrentCell = screen.dgvMembers(0, row)
        ' Setting CurrentCell does not raise CellClick, so the protected OnCellClick is invoked
        ' through reflection to run the screen's click handling for that row.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(screen.dgvMembers, {New DataGridViewCellEventArgs(0, row)})
    End Sub

    Private Function Fields() As String
        Return String.Join("|", screen.tbxName.Text, screen.tbxSurname.Text, screen.tbxTelephone.Text, screen.tbxMail.Text, screen.tbxDateOfBirth.Text, screen.tbxCity.Text)
    End Function

    Private Sub Fill(ByVal name As String, ByVal surname As String)
        screen.tbxName.Text = name
        screen.tbxSurname.Text = surname
        screen.tbxTelephone.Text = "0611223344"
        screen.tbxMail.Text = "paul@club.fr"
        screen.tbxDateOfBirth.Text = "05/06/2000"
        screen.tbxCity.Text = "NAN"
    End Sub

    Private Sub AddDurand()
        screen.btnNewMember.PerformClick()
        Fill("Durand", "Paul")
        screen.btnSave.PerformClick()
    End Sub

    <Fact>
    Public Sub EnregistrerAddsAMemberUnderTheNumberOfItsRow()
        AddDurand()

        ' Durand takes number 2 because it lands on row 2, after the two seeded members.
        Assert.Equal("2|Durand|Paul|0611223344|paul@club.fr|05/06/2000|NAN", Sql(Members & " WHERE numAdh=2"))
        Assert.Equal("Dupont Jean / Martin Léa / Durand Paul", Rows(screen.dgvMembers))
        Assert.True(screen.btnNewMember.Visible And screen.dgvMembers.Enabled)
    End Sub

    <Fact>
    Public Sub ClickingARowFillsTheSixFields()
        ClickRow(1)

        Assert.Equal("Martin|Léa|0605060708|lea@club.fr|03/04/1990|PAR", Fields())
    End Sub

    <Fact>
    Public Sub ModifierThenValiderSavesTheChanges()
        ClickRow(1)
        screen.btnModify.PerformClick()
        screen.tbxTelephone.Text = "0699999999"
        screen.btnOK.PerformClick()

        Assert.Equal("1|Martin|Léa|0699999999|lea@club.fr|03/04/1990|PAR", Sql(Members & " WHERE numAdh=1"))
        ' After Valider all six fields are cleared, which joins to five bare pipes.
        Assert.Equal("|||||", Fields())
        Assert.True(screen.btnModify.Visible And screen.btnNewMember.Enabled And screen.dgvMembers.Enabled)
    End Sub

    <Fact>
    Public Sub SupprimerDeletesTheSelectedMember()
        ClickRow(1)
        screen.btnDeleteMember.PerformClick()

        Assert.Equal("0|Dupont|Jean|0601020304|jean@club.fr|01/02/1980|LYO", Sql(Members))
        Assert.Equal("Dupont Jean", Rows(screen.dgvMembers))
    End Sub

    <Fact>
    Public Sub NumbersFollowTheRowsAfterTheFirstMemberIsDeleted()
        ClickRow(0)
        screen.btnDeleteMember.PerformClick()
        AddDurand()

        ' Deleting member 0 renumbers Martin to 0, so Durand gets 1, and clicking a row still
        ' loads the member whose number is that row.
        Assert.Equal("0|Martin / 1|Durand", Sql("SELECT numAdh, nomAdh FROM Adherent"))
        ClickRow(1)
        Assert.Equal("Durand|Paul|0611223344|paul@club.fr|05/06/2000|NAN", Fields())
        ClickRow(0)
        Assert.Equal("Martin|Léa|0605060708|lea@club.fr|03/04/1990|PAR", Fields())
    End Sub

    <Fact>
    Public Sub EnregistrerWithAnEmptyNameAddsNothing()
        screen.btnNewMember.PerformClick()
        Fill("", "Paul")
        screen.btnSave.PerformClick()

        Assert.Equal({"Nom incorrect"}, Messages)
        ' The count stays at the two seeded members.
        Assert.Equal("2", Sql("SELECT COUNT(*) FROM Adherent"))
        Assert.True(screen.btnSave.Visible)
    End Sub
End Class
