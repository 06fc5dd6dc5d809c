' Lets the user browse, edit, add and delete members of the Adherent table through OleDb.
' Updatedgv fills a one-column grid with each member's first two fields, and clicking a row calls
' LoadMember, which fills the read-only text boxes and records SelectedMember. Modify and New
' switch to an edit mode that locks the grid and other buttons and shows OK or Save. Those
' validate with Checktbx, pass the fields to MainALTATOR.UpdateMember or AddMember, restore the
' buttons, clear the boxes and rebuild the grid.
Imports System.Data.OleDb

Public Class winMember
    ''' <summary>
    ''' Holds -1 while no member is loaded; LoadMember sets it and Updatedgv resets it, and Modify
    ''' and Delete refuse to act on -1.
    ''' </summary>
    Private SelectedMember As Integer = -1

    Private Sub Updatedgv()

        Dim DBvalue As OleDbDataReader = GetMembers()

        Dim i As Integer = 1
        ' The loop is driven by this count rather than by Read's result, so exactly this many rows
        ' are written; with 3 members, i runs 1, 2, 3 and the grid grows to rows 0 to 2.
        Dim MemberCount As Integer = SQLScalarQuery("SELECT COUNT(numAdh) FROM Adherent")

        ' Resetting to one empty row means a zero count leaves a single Nothing cell, which
        ' CellClick and btnSave test for.
        dgvMembers.ColumnCount = 1
        dgvMembers.RowCount = 1

        dgvMembers(0, 0).Value = Nothing

        ' Moves onto the first record; each pass then writes the current record and advances to
        ' the next.
        DBvalue.Read()

        While Not i > MemberCount

            dgvMembers.RowCount = i
            dgvMembers(0, i - 1).Value = DBvalue.Item(0).ToString + " " + DBvalue.Item(1).ToString

            i = i + 1

            DBvalue.Read()

        End While

        Enabletbx(False)
        SelectedMember = -1

        DBvalue.Close()

    End Sub

    ''' <summary>
    ''' The value is used both as numAdh in the query and as SelectedMember; CellClick passes the
    ''' grid row index.
    ''' </summary>
    Private Sub LoadMember(ByVal ident As Integer)

        MsgBox("SELECT nomAdh, prenomAdh, telAdh, mailAdh, dateNaissAdh, codeVille FROM Adherent WHERE numAdh=" & ident)

        Dim Getvalue As OleDbDataReader = SQLQuery("SELECT nomAdh, prenomAdh, telAdh, mailAdh, dateNaissAdh, codeVille FROM Adherent WHERE numAdh=" & ident)

        Getvalue.Read()

        tbxName.Text = Getvalue.Item(0)
        tbxSurname.Text = Getvalue.Item(1)
        tbxTelephone.Text = Getvalue.Item(2)
        tbxMail.Text = Getvalue.Item(3)
        tbxDateOfBirth.Text = Getvalue.Item(4)
        tbxCity.Text = Getvalue.Item(5)

        Getvalue.Close()

        SelectedMember = ident
        Enabletbx(False)

    End Sub

    Private Sub Enabletbx(ByVal enable As Boolean)

        tbxName.Enabled = enable
        tbxSurname.Enabled = enable
        tbxTelephone.Enabled = enable
        tbxMail.Enabled = enable
        tbxDateOfBirth.Enabled = enable
        tbxCity.Enabled = enable

    End Sub

    Private Sub ClearAlltbx()

        tbxName.Text = Nothing
        tbxSurname.Text = Nothing
        tbxTelephone.Text = Nothing
        tbxMail.Text = Nothing
        tbxDateOfBirth.Text = Nothing
        tbxCity.Text = Nothing

    End Sub

    ''' <summary>
    ''' Tests fields in order and reports only the first failure: name and surname need 1 to 20
    ''' characters, date at least 6, telephone at least 10, mail at least 8, and city is not
    ''' checked.
    ''' </summary>
    Private Function Checktbx() As Boolean

        If tbxName.Text = Nothing Or Len(tbxName.Text) > 20 Then
            MsgBox("Nom incorrect")
            Return False
        End If

        If tbxSurname.Text = Nothing Or Len(tbxSurname.Text) > 20 Then
            MsgBox("Prénom incorrect")
            Return False
        End If

        If tbxDateOfBirth.Text = Nothing Or Len(tbxDateOfBirth.Text) < 6 Then
            MsgBox("Date de naissance incorrecte")
            Return False
        End If

        If tbxTelephone.Text = Nothing Or Len(tbxTelephone.Text) < 10 Then
            MsgBox("Numéro de téléphone incorrect")
            Return False
        End If

        If tbxMail.Text = Nothing Or Len(tbxMail.Text) < 8 Then
            MsgBox("Adresse de courrier électronique incorrecte")
            Return False
        End If

        Return True

    End Function

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub winMember_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Enabletbx(False)
        btnOK.Hide()
        btnSave.Hide()

        Updatedgv()

    End Sub

    Private Sub dgvMembers_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMembers.CellClick
        ' Skips the empty placeholder cell Updatedgv leaves when there are no members.
        If dgvMembers.CurrentCell.Value <> Nothing Then
            LoadMember(dgvMembers.CurrentCell.RowIndex)
            Enabletbx(False)
        End If

    End Sub

    ''' <summary>
    ''' Disabling the grid and other buttons keeps SelectedMember fixed until OK ends the edit.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModify.Click

        If SelectedMember <> -1 Then
            Enabletbx(True)
            btnModify.Hide()
            btnOK.Show()

            btnNewMember.Enabled = False
            btnDeleteMember.Enabled = False
            btnCancel.Enabled = False
            dgvMembers.Enabled = False
        Else
            MsgBox("Modification impossible: aucun adhérent sélectionné")
        End If

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Checktbx() Then

            MainALTATOR.UpdateMember(SelectedMember, tbxName.Text, tbxSurname.Text, tbxDateOfBirth.Text, tbxTelephone.Text, tbxMail.Text, tbxCity.Text)

            btnModify.Show()
            btnOK.Hide()

            btnNewMember.Enabled = True
            btnDeleteMember.Enabled = True
            btnCancel.Enabled = True
            dgvMembers.Enabled = True

            ClearAlltbx()

            Updatedgv()

        End If
    End Sub

    Private Sub btnDeleteMember_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteMember.Click

        If SelectedMember <> -1 Then
            DeleteMember(SelectedMember)
            ' Rebuilding the grid also resets SelectedMember to -1, so a second Delete click needs
            ' a new selection.
            Updatedgv()
        Else
            MsgBox("Suppression impossible: aucun adhérent sélectionné")
        End If


    End Sub

    ''' <summary>
    ''' Hiding Modify and New leaves Save as the only way out of this mode; btnSave shows them
    ''' again.
    ''' </summary>
    Private Sub btnNewMember_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNewMember.Click

        ClearAlltbx()
        Enabletbx(True)

        btnModify.Hide()
        btnNewMember.Hide()
        btnSave.Show()

        btnDeleteMember.Enabled = False
        btnCancel.Enabled = False
        dgvMembers.Enabled = False

    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click

        If Checktbx() Then

            ' Gives 0 when the grid holds only the empty placeholder, otherwise the row count, so
            ' 3 listed members yield 3 for AddMember.
            Dim dgvnbr As Integer = 0
            If dgvMembers.Item(0, 0).Value = Nothing Then
                dgvnbr = 0
            Else
                dgvnbr = dgvMembers.RowCount
            End If

            MainALTATOR.AddMember(dgvnbr, tbxName.Text, tbxSurname.Text, tbxDateOfBirth.Text, tbxTelephone.Text, tbxMail.Text, tbxCity.Text)

            btnModify.Show()
            btnNewMember.Show()
            btnSave.Hide()

            btnDeleteMember.Enabled = True
            btnCancel.Enabled = True
            dgvMembers.Enabled = True

            ClearAlltbx()

            Updatedgv()

        End If

    End Sub
End Class
