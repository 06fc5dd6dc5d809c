CREATE TABLE Activite (codeActivite TEXT PRIMARY KEY, nomActivite TEXT);
CREATE TABLE Adherent (numAdh INTEGER PRIMARY KEY, nomAdh TEXT, prenomAdh TEXT, telAdh TEXT, mailAdh TEXT, dateNaissAdh TEXT, dateInsc1 TEXT, codeVille TEXT);
