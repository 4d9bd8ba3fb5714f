-- QuateRa procedures: one for each QuateRaDataContext function the app calls. The stand-in
-- (stubs/SqlServer) turns LINQ to SQL's EXEC into CALL with the arguments in the mapping's order,
-- so each procedure keeps that order and parameter sizes. Parameters carry a p_ prefix (a
-- parameter named like a column would shadow it). Result columns carry the names the result
-- classes read; those without a name there (Column1) are read at position 0 as a decimal.

DELIMITER //

-- Profiles and users
CREATE PROCEDURE NouPerfil(p_Descripcio VARCHAR(15))
  INSERT INTO Perfils VALUES (p_Descripcio)//
CREATE PROCEDURE RetornaLlistaPerfils()
  SELECT Descripcio FROM Perfils//

CREATE PROCEDURE InsertaUsuario(p_Id VARCHAR(9), p_Nom VARCHAR(30), p_Cognoms VARCHAR(50),
  p_Direccio VARCHAR(50), p_Telefon VARCHAR(9), p_Email VARCHAR(20), p_DataAlta DATE,
  p_Perfil VARCHAR(15), p_NomUsuari VARCHAR(9), p_Password VARCHAR(10))
BEGIN
  INSERT INTO Usuari (Id, Nom, Cognoms, Direccio, Telefon, Email, DataAlta, Estat, Perfil)
    VALUES (p_Id, p_Nom, p_Cognoms, p_Direccio, p_Telefon, p_Email, p_DataAlta, 1, p_Perfil);
  INSERT INTO Autenticacio VALUES (p_Id, p_NomUsuari, p_Password, 1);
END//

-- Estat is left alone: the page sends 0 for active users; activation is Usuari_a_ACTIU.
CREATE PROCEDURE ModificaUsuari(p_Id VARCHAR(9), p_Nom VARCHAR(30), p_Cognoms VARCHAR(50),
  p_Direccio VARCHAR(50), p_Telefon VARCHAR(9), p_Email VARCHAR(20), p_DataAlta DATE,
  p_Perfil VARCHAR(15), p_NomUsuari VARCHAR(9), p_Estat INT)
BEGIN
  UPDATE Usuari SET Nom = p_Nom, Cognoms = p_Cognoms, Direccio = p_Direccio,
    Telefon = p_Telefon, Email = p_Email, DataAlta = p_DataAlta, Perfil = p_Perfil
    WHERE Id = p_Id;
  UPDATE Autenticacio SET NomUsuari = p_NomUsuari WHERE UserId = p_Id;
END//

-- The login reads Autenticacio.Estat and the pages Usuari.Estat: both change together.
CREATE PROCEDURE Usuari_a_inactiu(p_idUser VARCHAR(9))
BEGIN
  UPDATE Usuari SET Estat = 0, DataBaixa = CURDATE() WHERE Id = p_idUser;
  UPDATE Autenticacio SET Estat = 0 WHERE UserId = p_idUser;
END//
CREATE PROCEDURE Usuari_a_ACTIU(p_idUser VARCHAR(9))
BEGIN
  UPDATE Usuari SET Estat = 1, DataBaixa = NULL, MotiuBaixa = NULL WHERE Id = p_idUser;
  UPDATE Autenticacio SET Estat = 1 WHERE UserId = p_idUser;
END//
CREATE PROCEDURE EliminaUsuari(p_idUser VARCHAR(9))
  DELETE FROM Usuari WHERE Id = p_idUser//

-- An inactive user is returned too: the login page tells it apart from wrong credentials.
CREATE PROCEDURE RetornaUsuariAutenticat(p_NomUsuari VARCHAR(9), p_Password VARCHAR(10))
  SELECT a.UserId, a.NomUsuari, a.Password, a.Estat AS Estat, u.Id, u.Nom, u.Cognoms,
    u.Direccio, u.Telefon, u.Email, u.DataAlta, u.Estat AS Estat1, u.DataBaixa, u.MotiuBaixa,
    u.Perfil
  FROM Autenticacio a JOIN Usuari u ON u.Id = a.UserId
  WHERE a.NomUsuari = p_NomUsuari AND a.Password = p_Password
  ORDER BY a.Estat DESC LIMIT 1//
CREATE PROCEDURE RetornaUsuari(p_idUser VARCHAR(9))
  SELECT u.*, a.UserId, a.Estat AS EstatAutenticacio, a.NomUsuari
  FROM Usuari u JOIN Autenticacio a ON a.UserId = u.Id WHERE u.Id = p_idUser//
CREATE PROCEDURE RetornaLlistaUsuaris()
  SELECT * FROM Usuari//
CREATE PROCEDURE RetornaTutors()
  SELECT * FROM Usuari WHERE Perfil LIKE '%Tutor%'//
CREATE PROCEDURE ValidaPass(p_IdUser VARCHAR(9), p_Pass VARCHAR(10))
  SELECT UserId, Password FROM Autenticacio WHERE UserId = p_IdUser AND Password = p_Pass//
CREATE PROCEDURE ActualitzaPass(p_IdUser VARCHAR(9), p_Pass VARCHAR(10))
  UPDATE Autenticacio SET Password = p_Pass WHERE UserId = p_IdUser//

-- News
CREATE PROCEDURE NovaNoticia(p_Contingut TEXT, p_TextEnllac VARCHAR(100), p_Perfil VARCHAR(15),
  p_Data DATE)
  INSERT INTO Noticies (Contingut, TextEnllac, Perfil, DataAlta)
    VALUES (p_Contingut, p_TextEnllac, p_Perfil, p_Data)//
CREATE PROCEDURE ModificaNoticia(p_Id INT, p_Contingut TEXT, p_TextEnllac TEXT, p_DataAlta DATE,
  p_Perfil VARCHAR(15))
  UPDATE Noticies SET Contingut = p_Contingut, TextEnllac = p_TextEnllac, DataAlta = p_DataAlta,
    Perfil = p_Perfil WHERE Id = p_Id//
CREATE PROCEDURE EliminaNoticia(p_Id INT)
  DELETE FROM Noticies WHERE Id = p_Id//
CREATE PROCEDURE RetornaNoticia(p_Id INT)
  SELECT * FROM Noticies WHERE Id = p_Id//
CREATE PROCEDURE RetornaLlistaNoticies()
  SELECT * FROM Noticies ORDER BY DataAlta DESC, Id DESC//
CREATE PROCEDURE RetornaLlistaNoticiesPerfil(p_Perfil VARCHAR(15))
  SELECT * FROM Noticies WHERE Perfil = p_Perfil ORDER BY DataAlta DESC, Id DESC//

-- Help (FAQ)
CREATE PROCEDURE NovaFAQ(p_Pregunta TEXT, p_Resposta TEXT)
  INSERT INTO Ajuda (Pregunta, Resposta) VALUES (p_Pregunta, p_Resposta)//
CREATE PROCEDURE ModificaFAQ(p_Id INT, p_Pregunta TEXT, p_Resposta TEXT)
  UPDATE Ajuda SET Pregunta = p_Pregunta, Resposta = p_Resposta WHERE Id = p_Id//
CREATE PROCEDURE EliminaFAQ(p_Id INT)
  DELETE FROM Ajuda WHERE Id = p_Id//
CREATE PROCEDURE RetornaLlistaFAQ()
  SELECT * FROM Ajuda//
CREATE PROCEDURE RetornaLlistaFAQ_Id(p_Id INT)
  SELECT * FROM Ajuda WHERE Id = p_Id//

-- Calendar. The month lists take Inici = the 1st of the month and Final = the 1st of the next.
CREATE PROCEDURE NouEvent(p_Descripcio VARCHAR(50), p_Data DATETIME, p_IdUsuari VARCHAR(9),
  p_Curs VARCHAR(15))
  INSERT INTO EventCalendari (Descripcio, Data, IdUsuari, Curs)
    VALUES (p_Descripcio, DATE(p_Data), p_IdUsuari, p_Curs)//
CREATE PROCEDURE ModificaEvent(p_Id INT, p_Descripcio VARCHAR(50), p_Data DATE,
  p_IdUsuari VARCHAR(9), p_Curs VARCHAR(15))
  UPDATE EventCalendari SET Descripcio = p_Descripcio, Data = p_Data, IdUsuari = p_IdUsuari,
    Curs = p_Curs WHERE IdEvent = p_Id//
CREATE PROCEDURE EliminaEvent(p_Id INT)
  DELETE FROM EventCalendari WHERE IdEvent = p_Id//
CREATE PROCEDURE RetornaLlistaEvents()
  SELECT IdEvent, Descripcio, Data, IdUsuari, Curs FROM EventCalendari ORDER BY Data//
CREATE PROCEDURE RetornaLlistaEvents_Id(p_IdEvent INT)
  SELECT IdEvent, Descripcio, Data, IdUsuari, Curs FROM EventCalendari WHERE IdEvent = p_IdEvent//
-- The mapping types Curs as Integer here: it is returned as the INT parameter it matched.
CREATE PROCEDURE RetornaLlistaEventsCurs(p_Curs INT)
  SELECT IdEvent, Descripcio, Data, Perfil, p_Curs AS Curs FROM EventCalendari
  WHERE Curs = CAST(p_Curs AS CHAR) ORDER BY Data//
CREATE PROCEDURE RetornaLlistaEventsUsuari(p_IdUsuari VARCHAR(9))
  SELECT e.Curs, e.Descripcio, e.Data, ac.Alumne
  FROM EventCalendari e JOIN AlumnesCurs ac ON ac.Curs = e.Curs
  WHERE ac.Alumne = p_IdUsuari ORDER BY e.Data//
CREATE PROCEDURE RetornaLlistaEventsMes(p_IdUsuari VARCHAR(9), p_Inici DATE, p_Final DATE)
  SELECT e.Curs, e.Descripcio, e.Data, ac.Alumne
  FROM EventCalendari e JOIN AlumnesCurs ac ON ac.Curs = e.Curs
  WHERE ac.Alumne = p_IdUsuari AND e.Data >= p_Inici AND e.Data < p_Final ORDER BY e.Data//
CREATE PROCEDURE RetornaLlistaEventsTutor(p_IdTutor VARCHAR(9))
  SELECT c.Id, e.Descripcio, e.Data, c.TutorPrincipal
  FROM EventCalendari e JOIN Curs c ON c.Id = e.Curs
  WHERE c.TutorPrincipal = p_IdTutor ORDER BY e.Data//
CREATE PROCEDURE RetornaLlistaEventsMesTutor(p_IdTutor VARCHAR(9), p_Inici DATE, p_Final DATE)
  SELECT c.Id, e.Descripcio, e.Data, c.TutorPrincipal
  FROM EventCalendari e JOIN Curs c ON c.Id = e.Curs
  WHERE c.TutorPrincipal = p_IdTutor AND e.Data >= p_Inici AND e.Data < p_Final
  ORDER BY e.Data//

-- Mailbox
CREATE PROCEDURE NouMissatge(p_Remitent VARCHAR(9), p_Destinatari VARCHAR(9),
  p_Assumpte VARCHAR(50), p_Cos TEXT)
  INSERT INTO Missatge (Remitent, Destinatari, Assumpte, Cos)
    VALUES (p_Remitent, p_Destinatari, p_Assumpte, p_Cos)//
CREATE PROCEDURE RetornaUltimIDMissatge()
  SELECT CAST(COALESCE(MAX(Id), 0) AS DECIMAL(38,0)) AS '' FROM Missatge//
CREATE PROCEDURE HistorialNouMissatge(p_IdMissatge INT, p_Data DATETIME, p_IdUser VARCHAR(9))
  INSERT INTO Historial (Missatge, Accio, Data, IdUsuari)
    VALUES (p_IdMissatge, 'Creat', p_Data, p_IdUser)//
-- Only the recipient's reading counts.
CREATE PROCEDURE LlegeixMissatge(p_Id INT, p_Data DATETIME, p_User VARCHAR(9))
BEGIN
  UPDATE Missatge SET esNou = 0 WHERE Id = p_Id AND Destinatari = p_User;
  INSERT INTO Historial (Missatge, Accio, Data, IdUsuari)
    SELECT Id, 'Llegit', p_Data, p_User FROM Missatge WHERE Id = p_Id AND Destinatari = p_User;
END//
CREATE PROCEDURE ResponMissatge(p_Id INT, p_Data DATETIME, p_User VARCHAR(9))
  INSERT INTO Historial (Missatge, Accio, Data, IdUsuari)
    VALUES (p_Id, 'Respost', p_Data, p_User)//
CREATE PROCEDURE RecuperaMissatge(p_Id INT)
  SELECT * FROM Missatge WHERE Id = p_Id//
-- Nom: the other party (the recipient of a sent message, the sender of a received one).
CREATE PROCEDURE RecuperaMissatgesEnviats(p_IdUsuari VARCHAR(9))
  SELECT m.*, u.Nom FROM Missatge m LEFT JOIN Usuari u ON u.Id = m.Destinatari
  WHERE m.Remitent = p_IdUsuari ORDER BY m.Id DESC//
CREATE PROCEDURE RecuperaMissatgesRebuts(p_IdUsuari VARCHAR(9))
  SELECT m.*, u.Nom FROM Missatge m LEFT JOIN Usuari u ON u.Id = m.Remitent
  WHERE m.Destinatari = p_IdUsuari ORDER BY m.Id DESC//
-- Every row of the message, whoever asks (the reader looks for the sender's Creat row).
CREATE PROCEDURE RecuperaHistorial(p_IdMissatge INT, p_IdUser VARCHAR(9))
  SELECT Id, Missatge, Accio, Data, IdUsuari FROM Historial
  WHERE Missatge = p_IdMissatge ORDER BY Data, Id//

-- Courses and their students
CREATE PROCEDURE NouCurs(p_Id VARCHAR(15), p_Nom VARCHAR(30), p_Descripcio VARCHAR(50),
  p_TutorPrincipal VARCHAR(9), p_DataInici DATE, p_DataFi DATE)
  INSERT INTO Curs VALUES (p_Id, p_Nom, p_Descripcio, p_DataInici, p_DataFi, p_TutorPrincipal)//
CREATE PROCEDURE EliminaCurs(p_Id VARCHAR(15))
  DELETE FROM Curs WHERE Id = p_Id//
CREATE PROCEDURE RetornaCurs(p_Id VARCHAR(15))
  SELECT * FROM Curs WHERE Id = p_Id//
CREATE PROCEDURE RetornaLlistaCursos()
  SELECT * FROM Curs//
CREATE PROCEDURE RetornaLlistaCursosTutor(p_IdTutor VARCHAR(9))
  SELECT * FROM Curs WHERE TutorPrincipal = p_IdTutor//
CREATE PROCEDURE RetornaLlistaCursosAlumne(p_IdAlumne VARCHAR(9))
  SELECT ac.Alumne, ac.Curs, c.* FROM AlumnesCurs ac JOIN Curs c ON c.Id = ac.Curs
  WHERE ac.Alumne = p_IdAlumne//
CREATE PROCEDURE RetornaLlistaAlumnesCurs(p_IdCurs VARCHAR(15))
  SELECT Alumne, Curs, Nota, Id FROM AlumnesCurs WHERE Curs = p_IdCurs//
CREATE PROCEDURE AssignaAlumne_a_Curs(p_IdAlumne VARCHAR(9), p_IdCurs VARCHAR(15))
  INSERT INTO AlumnesCurs (Alumne, Curs) VALUES (p_IdAlumne, p_IdCurs)//
CREATE PROCEDURE EsborraAssignacioAlumne_a_curs(p_IdCurs VARCHAR(15), p_IdAlumne VARCHAR(9))
  DELETE FROM AlumnesCurs WHERE Curs = p_IdCurs AND Alumne = p_IdAlumne//
CREATE PROCEDURE AssignaNota(p_IdAlumne VARCHAR(9), p_IdCurs VARCHAR(15), p_Nota VARCHAR(10))
  UPDATE AlumnesCurs SET Nota = p_Nota WHERE Alumne = p_IdAlumne AND Curs = p_IdCurs//

-- Contents and resources
CREATE PROCEDURE NouContingut(p_Nom VARCHAR(50), p_Descripcio VARCHAR(50), p_Ruta VARCHAR(100),
  p_Tipus VARCHAR(10))
  INSERT INTO Contingut (Nom, Descripcio, Ruta, Tipus)
    VALUES (p_Nom, p_Descripcio, p_Ruta, p_Tipus)//
CREATE PROCEDURE ModificaContingut(p_Id INT, p_Nom VARCHAR(50), p_Descripcio VARCHAR(50),
  p_Ruta VARCHAR(100), p_Tipus VARCHAR(10))
  UPDATE Contingut SET Nom = p_Nom, Descripcio = p_Descripcio, Ruta = p_Ruta, Tipus = p_Tipus
    WHERE Id = p_Id//
CREATE PROCEDURE EliminaContingut(p_Id INT)
  DELETE FROM Contingut WHERE Id = p_Id//
CREATE PROCEDURE RetornaContingut(p_Id INT)
  SELECT * FROM Contingut WHERE Id = p_Id//
CREATE PROCEDURE RetornaLlistaContinguts()
  SELECT * FROM Contingut//
CREATE PROCEDURE AssignaContingut(p_IdContingut INT, p_IdCurs VARCHAR(15))
  INSERT INTO ContingutsCurs (Curs, Contingut) VALUES (p_IdCurs, p_IdContingut)//
CREATE PROCEDURE EsborraAssignacioContingut(p_IdContingut INT, p_IdCurs VARCHAR(15))
  DELETE FROM ContingutsCurs WHERE Curs = p_IdCurs AND Contingut = p_IdContingut//
CREATE PROCEDURE RetornaLlistaContingutsCurs(p_IdCurs VARCHAR(15))
  SELECT cc.Curs, cc.Contingut, cc.Id, c.Id AS Id1, c.Nom, c.Descripcio, c.Ruta, c.Tipus
  FROM ContingutsCurs cc JOIN Contingut c ON c.Id = cc.Contingut WHERE cc.Curs = p_IdCurs//

CREATE PROCEDURE NouRecurs(p_Nom VARCHAR(50), p_Descripcio VARCHAR(50), p_Ruta VARCHAR(100),
  p_Tipus VARCHAR(10))
  INSERT INTO Recurs (Nom, Descripcio, Ruta, Tipus)
    VALUES (p_Nom, p_Descripcio, p_Ruta, p_Tipus)//
CREATE PROCEDURE ModificaRecurs(p_Id INT, p_Nom VARCHAR(50), p_Descripcio VARCHAR(50),
  p_Ruta VARCHAR(100), p_Tipus VARCHAR(10))
  UPDATE Recurs SET Nom = p_Nom, Descripcio = p_Descripcio, Ruta = p_Ruta, Tipus = p_Tipus
    WHERE Id = p_Id//
CREATE PROCEDURE EliminaRecurs(p_Id INT)
  DELETE FROM Recurs WHERE Id = p_Id//
CREATE PROCEDURE RetornaRecurs(p_Id INT)
  SELECT * FROM Recurs WHERE Id = p_Id//
CREATE PROCEDURE RetornaLlistaRecursos()
  SELECT * FROM Recurs//
CREATE PROCEDURE AssignaRecurs(p_IdRecurs INT, p_IdCurs VARCHAR(15))
  INSERT INTO RecursosCurs (Curs, Recurs) VALUES (p_IdCurs, p_IdRecurs)//
CREATE PROCEDURE EsborraAssignacioRecurs(p_IdRecurs INT, p_IdCurs VARCHAR(15))
  DELETE FROM RecursosCurs WHERE Curs = p_IdCurs AND Recurs = p_IdRecurs//
CREATE PROCEDURE RetornaLlistaRecursosCurs(p_IdCurs VARCHAR(15))
  SELECT rc.Recurs, rc.Curs, rc.Id, r.Id AS Id1, r.Nom, r.Ruta, r.Tipus, r.Descripcio
  FROM RecursosCurs rc JOIN Recurs r ON r.Id = rc.Recurs WHERE rc.Curs = p_IdCurs//

-- Tests
CREATE PROCEDURE RetornaLlistaTest()
  SELECT * FROM Test//
CREATE PROCEDURE RetornaTest_Id(p_IdTest INT)
  SELECT * FROM Test WHERE IdTest = p_IdTest//
CREATE PROCEDURE AssignaTest_a_curs(p_IdTest INT, p_IdCurs VARCHAR(15))
  INSERT INTO TestCurs (Curs, Test) VALUES (p_IdCurs, p_IdTest)//
CREATE PROCEDURE EsborraAssignacioTest(p_IdCurs VARCHAR(15), p_IdTest INT)
  DELETE FROM TestCurs WHERE Curs = p_IdCurs AND Test = p_IdTest//
CREATE PROCEDURE RetornaLlistaTestCurs(p_IdCurs VARCHAR(15))
  SELECT tc.Id, tc.Curs, tc.Test, t.* FROM TestCurs tc JOIN Test t ON t.IdTest = tc.Test
  WHERE tc.Curs = p_IdCurs//
CREATE PROCEDURE RetornaLlistaPreguntesTest(p_Test INT)
  SELECT lp.Test, lp.Pregunta, p.Text, p.PuntsRespostaCorrecte, p.PuntsRespostaIncorrecte, p.Id
  FROM LlistaPregunta lp JOIN Pregunta p ON p.Id = lp.Pregunta WHERE lp.Test = p_Test
  ORDER BY p.Id//
CREATE PROCEDURE RetornaLlistaRespostesPregunta(p_Pregunta INT)
  SELECT lr.Id, lr.Pregunta, lr.Resposta, r.Text, r.Correcte
  FROM LlistaResposta lr JOIN Resposta r ON r.Id = lr.Resposta WHERE lr.Pregunta = p_Pregunta
  ORDER BY r.Id//
CREATE PROCEDURE RetornaRespostaId(p_Id INT)
  SELECT Id, Text, Correcte FROM Resposta WHERE Id = p_Id//
-- The question an answer belongs to, with its points.
CREATE PROCEDURE ObtePreguntaDeResposta(p_IdResposta INT)
  SELECT lr.Resposta, p.Id, p.Text, p.PuntsRespostaCorrecte, p.PuntsRespostaIncorrecte
  FROM LlistaResposta lr JOIN Pregunta p ON p.Id = lr.Pregunta WHERE lr.Resposta = p_IdResposta//

-- Results: the test page takes the last id + 1 as the id of the result it is about to write, so
-- this is the last id the identity issued, deleted rows included (as IDENT_CURRENT gives it).
CREATE PROCEDURE RetornaUltimIDResultatTest()
  SELECT CAST(AUTO_INCREMENT - 1 AS DECIMAL(38,0)) AS '' FROM information_schema.TABLES
    WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = 'ResultatTest'//
CREATE PROCEDURE NouResultatTest(p_Test INT, p_Curs VARCHAR(15), p_Alumne VARCHAR(9),
  p_Realitzat DATE, p_Puntuacio DOUBLE)
  INSERT INTO ResultatTest (Test, Curs, Alumne, Realitzat, Puntuacio)
    VALUES (p_Test, p_Curs, p_Alumne, p_Realitzat, p_Puntuacio)//
CREATE PROCEDURE NovaRespostaEscollida(p_ResultatTest INT, p_Resposta INT,
  p_PuntsPerResposta DOUBLE)
  INSERT INTO RespostaEscollida (ResultatTest, Resposta, PuntsPerResposta)
    VALUES (p_ResultatTest, p_Resposta, p_PuntsPerResposta)//
CREATE PROCEDURE RetornaLlistaTestRealitzatsAlumne(p_IdAlumne VARCHAR(9))
  SELECT Test, Curs, Alumne, Realitzat, Puntuacio FROM ResultatTest WHERE Alumne = p_IdAlumne
  ORDER BY Id//
CREATE PROCEDURE RetornaLlistaRespostesEscollides(p_IdTest INT, p_IdAlumne VARCHAR(9))
  SELECT re.Resposta, re.PuntsPerResposta, rt.Test, rt.Curs, rt.Alumne, rt.Realitzat,
    rt.Puntuacio, r.Text, r.Correcte
  FROM RespostaEscollida re JOIN ResultatTest rt ON rt.Id = re.ResultatTest
    JOIN Resposta r ON r.Id = re.Resposta
  WHERE rt.Test = p_IdTest AND rt.Alumne = p_IdAlumne ORDER BY re.Id//

DELIMITER ;
