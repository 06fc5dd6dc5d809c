Module MainALTATOR

#Region "Utilitaires base de données"
    ''' <summary>
    ''' The file name is relative, so it is resolved against the working directory of the process.
    ''' </summary>
    Dim base As String = "clubSportif.accdb"
    Dim connectionString As String = "Provider = Microsoft.ACE.OLEDB.12.0 ; Data source = " & base

    ''' <summary>
    ''' Cette fonction est une fonction utilitaire executant la requête passée
    ''' en paramètre pour la prise de données
    ''' </summary>
    ''' <returns>Un énumérateur contant les lignes demandées</returns>
    Public Function SQLQuery(ByVal query As String) As System.Data.OleDb.OleDbDataReader
        Try
            Dim dbConnection As New System.Data.OleDb.OleDbConnection(connectionString)
            Dim dbCommand As New System.Data.OleDb.OleDbCommand(query)

            dbCommand.Connection = dbConnection
            dbConnection.Open()

            ' The connection stays open while the reader reads its rows, and closes with the reader.
            Return dbCommand.ExecuteReader(CommandBehavior.CloseConnection)
        Catch dbException As System.Data.OleDb.OleDbException
            MsgBox("Erreur lors de l'exécution de la requête SQL")
            ' Only OleDbException is caught. Callers get Nothing after the message, so they must
            ' check for it before reading.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Cette fonction est une fonction utilitaire executant l'insruction passée
    ''' en paramètre sans retour spécifique
    ''' </summary>
    ''' <param name="instruction">L'instruction à exécuter</param>
    ''' <param name="values">Les valeurs des paramètres ? de l'instruction, dans l'ordre</param>
    Public Sub SQLNonQuery(ByVal instruction As String, ByVal ParamArray values() As Object)
        Dim dbConnection As New System.Data.OleDb.OleDbConnection(connectionString)
        Try
            Dim dbCommand As New System.Data.OleDb.OleDbCommand(instruction)

            For Each value In values
                dbCommand.Parameters.AddWithValue("?", value)
            Next
            dbCommand.Connection = dbConnection
            dbConnection.Open()

            dbCommand.ExecuteNonQuery()
        Catch dbException As System.Data.OleDb.OleDbException
            MsgBox("Erreur lors de l'exécution de l'instruction SQL")
        Finally
            dbConnection.Close()
        End Try
    End Sub

    Public Function SQLScalarQuery(ByVal instruction As String) As Integer
        Dim dbConnection As New System.Data.OleDb.OleDbConnection(connectionString)
        Try
            Dim dbCommand As New System.Data.OleDb.OleDbCommand(instruction)

            dbCommand.Connection = dbConnection
            dbConnection.Open()

            ' ExecuteScalar keeps only the first column of the first row. CInt of an empty result
            ' gives 0.
            Return CInt(dbCommand.ExecuteScalar())
        Catch dbException As System.Data.OleDb.OleDbException
            MsgBox("Erreur lors de l'exécution de l'instruction SQL")
            ' A failed query returns 0, which CheckActivity reads as "no such activity".
            Return 0
        Finally
            dbConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Cette fonction double les apostrophes d'une valeur texte
    ''' avant son insertion dans une instruction SQL
    ''' </summary>
    ''' <param name="value">La valeur à protéger</param>
    ''' <returns>La valeur protégée</returns>
    Private Function EscapeSQL(ByVal value As String) As String
        ' Each apostrophe is doubled so it stays inside the SQL string literal: l'eau becomes
        ' l''eau.
        Return Replace(value, "'", "''")
    End Function
#End Region

#Region "Interactions métiers: activités"
    ''' <summary>
    ''' Cette fonction permet de définir l'identifiant d'une activité
    ''' Cet idenfiant est composé des trois premières lettres du nom de l'activité
    ''' </summary>
    ''' <param name="name">Le nom de l'activité</param>
    ''' <returns>L'identifiant à 3 lettres du nom</returns>
    Public Function GetActivityIdent(ByVal name As String) As String
        ' Lowercasing first makes the code case-insensitive: Natation and NATATION both give nat.
        ' A shorter name is padded with spaces to three characters: Yo gives "yo ".
        name = name.ToLower().PadRight(3)
        ' The starting letters are placeholders; the loop always overwrites all three.
        Dim ident() As Char = {"A"c, "B"c, "C"c}
        For i = 0 To 2
            ident(i) = name(i)
        Next
        Return ident
    End Function

    ''' <summary>
    ''' Cette fonction permet de récupérer les activités de la base
    ''' </summary>
    ''' <returns>Un énumérateur contenant les activités de la base</returns>
    Public Function GetActivities() As System.Data.OleDb.OleDbDataReader
        Return SQLQuery("SELECT nomActivite FROM Activite")
    End Function

    ''' <summary>
    ''' Cette fonction permet de vérifier si une activité existe déjà
    ''' </summary>
    ''' <param name="ident">L'identifiant à 3 lettres de l'activité</param>
    ''' <returns>Si l'activité existe, retourne Vrai, sinon, retourne Faux</returns>
    Public Function CheckActivity(ByVal ident As String) As Boolean
        Try
            Dim query = "SELECT COUNT(codeActivite) FROM Activite WHERE codeActivite='" & EscapeSQL(ident) & "'"
            If (SQLScalarQuery(query) <> 0) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Any other error is also reported as "not found".
            MsgBox("Erreur pendant la recherche")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Cette fonction permet d'ajouter une activité à la base
    ''' </summary>
    ''' <param name="name">Le nom de l'activité à ajouter</param>
    Public Sub AddActivity(ByVal name As String)
        ' Duplicates are found by code, not by full name: Natation and Natura both give nat, so
        ' the second one is refused.
        If Not (CheckActivity(GetActivityIdent(name))) Then
            SQLNonQuery("INSERT INTO Activite (codeActivite, nomActivite) VALUES('" & EscapeSQL(GetActivityIdent(name)) & "', '" & EscapeSQL(name) & "')")
        Else
            MsgBox("Ajout impossible: l'activité existe déjà")
        End If
    End Sub

    ''' <summary>
    ''' Cette fonction permet de supprimer une activité de la base
    ''' </summary>
    ''' <param name="name">Le nom de l'activité à supprimer</param>
    Public Sub DeleteActivity(ByVal name As String)
        ' The row is found by its derived code, so any name with the same first three letters
        ' deletes the same activity.
        SQLNonQuery("DELETE FROM Activite WHERE codeActivite='" & EscapeSQL(GetActivityIdent(name)) & "'")
    End Sub
#End Region

#Region "Interactions métiers: adhérents"
    ''' <summary>
    ''' Cette fonction permet de récupérer la liste des adhérents
    ''' </summary>
    ''' <returns>Un énumérateur contenant les lignes demandées</returns>
    Public Function GetMembers() As System.Data.OleDb.OleDbDataReader
        Return SQLQuery("SELECT nomAdh, prenomAdh FROM Adherent")
    End Function

    ''' <summary>
    ''' Cette fonction permet de mettre à jour les données d'un adhérent
    ''' </summary>
    ''' <param name="ident">L'identifiant unique de l'adhérent</param>
    ''' <param name="name">Le nom de famille</param>
    ''' <param name="surname">Le prénom</param>
    ''' <param name="dateOfBirth">La date de naissance (jj/mm/aaaa)</param>
    ''' <param name="telephone">Le numéro de téléphone</param>
    ''' <param name="email">L'adresse email</param>
    ''' <param name="City">L'identifiant de la ville</param>
    Public Sub UpdateMember(ByVal ident As Integer, ByVal name As String, ByVal surname As String, ByVal dateOfBirth As String, ByVal telephone As String, ByVal email As String, ByVal City As String)
        SQLNonQuery("UPDATE Adherent SET nomAdh=?, prenomAdh=?, dateNaissAdh=?, telAdh=?, mailAdh=?, codeVille=? WHERE numAdh=?", name, surname, dateOfBirth, telephone, email, City, ident)
    End Sub

    ''' <summary>
    ''' Cette fonction permet d'ajouter un adhérent à la base
    ''' </summary>
    ''' <param name="ident">L'identifiant unique de l'adhérent</param>
    ''' <param name="name">Le nom de famille</param>
    ''' <param name="surname">Le prénom</param>
    ''' <param name="dateOfBirth">La date de naissance (jj/mm/aaaa)</param>
    ''' <param name="telephone">Le numéro de téléphone</param>
    ''' <param name="email">L'adresse email</param>
    ''' <param name="city">L'identifiant de la ville</param>
    Public Sub AddMember(ByVal ident As Integer, ByVal name As String, ByVal surname As String, ByVal dateOfBirth As String, ByVal telephone As String, ByVal email As String, ByVal city As String)
        MsgBox("INSERT INTO Adherent (numAdh, nomAdh, prenomAdh, telAdh, mailAdh, dateNaissAdh, dateInsc1, codeVille) VALUES(" & ident & ", '" & name & "', '" & surname & "', '" & telephone & "', '" & email & "', '" & dateOfBirth & "', '" & DateString.Replace("-", "/") & "', '" & city & "')")
        ' DateString is month-day-year with dashes, so the registration date is stored month first
        ' with slashes. The ident is numeric and goes in without quotes.
        SQLNonQuery("INSERT INTO Adherent (numAdh, nomAdh, prenomAdh, telAdh, mailAdh, dateNaissAdh, dateInsc1, codeVille) VALUES(" & ident & ", '" & EscapeSQL(name) & "', '" & EscapeSQL(surname) & "', '" & EscapeSQL(telephone) & "', '" & EscapeSQL(email) & "', '" & EscapeSQL(dateOfBirth) & "', '" & DateString.Replace("-", "/") & "', '" & EscapeSQL(city) & "')")
    End Sub

    ''' <summary>
    ''' Cette fonction permet de supprimer un adhérent
    ''' </summary>
    ''' <param name="ident">L'identifiant unique de l'adhérent</param>
    Public Sub DeleteMember(ByVal ident As Integer)
        ' The ident is an Integer, so it is concatenated without quotes or escaping.
        SQLNonQuery("DELETE FROM Adherent WHERE numAdh=" & ident)
        ' The numbers above the deleted one move down, so that they keep following the rows of
        ' winMember's grid.
        SQLNonQuery("UPDATE Adherent SET numAdh=numAdh-1 WHERE numAdh>?", ident)
    End Sub
#End Region

End Module
