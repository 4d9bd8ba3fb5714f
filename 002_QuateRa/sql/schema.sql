-- QuateRa tables on MariaDB (the project's own re-creation of the database the LINQ to SQL
-- mapping expects). Loaded by scripts/db.sh into a utf8mb4 case-insensitive database.
-- Deleting a course, content, resource, test or user takes its link rows with it.

CREATE TABLE Perfils (Descripcio VARCHAR(15) PRIMARY KEY);

CREATE TABLE Usuari (
  Id CHAR(9) PRIMARY KEY,
  Nom VARCHAR(30) NOT NULL,
  Cognoms VARCHAR(50) NOT NULL,
  Direccio VARCHAR(50) NOT NULL,
  Telefon VARCHAR(9),
  Email VARCHAR(20) NOT NULL,
  DataAlta DATE NOT NULL,
  Estat INT NOT NULL DEFAULT 1,
  DataBaixa DATE,
  MotiuBaixa VARCHAR(30),
  Perfil VARCHAR(15) NOT NULL);

CREATE TABLE Autenticacio (
  UserId CHAR(9) PRIMARY KEY REFERENCES Usuari (Id) ON DELETE CASCADE,
  NomUsuari VARCHAR(9) NOT NULL,
  Password VARCHAR(10) NOT NULL,
  Estat INT NOT NULL DEFAULT 1);

CREATE TABLE Ajuda (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Pregunta TEXT NOT NULL,
  Resposta TEXT NOT NULL);

CREATE TABLE Curs (
  Id CHAR(15) PRIMARY KEY,
  Nom VARCHAR(30) NOT NULL,
  Descripcio VARCHAR(50),
  DataInici DATE NOT NULL,
  DataFi DATE NOT NULL,
  TutorPrincipal CHAR(9) NOT NULL REFERENCES Usuari (Id));

CREATE TABLE EventCalendari (
  IdEvent INT AUTO_INCREMENT PRIMARY KEY,
  Descripcio VARCHAR(50) NOT NULL,
  Data DATE NOT NULL,
  Perfil VARCHAR(15),
  Curs CHAR(15) NOT NULL REFERENCES Curs (Id) ON DELETE CASCADE,
  IdUsuari CHAR(9) NOT NULL DEFAULT '');

CREATE TABLE Noticies (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Contingut TEXT NOT NULL,
  TextEnllac VARCHAR(100) NOT NULL,
  Perfil VARCHAR(15) NOT NULL,
  DataAlta DATE NOT NULL);

CREATE TABLE Test (
  IdTest INT AUTO_INCREMENT PRIMARY KEY,
  Nom VARCHAR(30) NOT NULL,
  DataAlta DATE NOT NULL,
  Actualitzat DATE NOT NULL);

CREATE TABLE Contingut (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Nom VARCHAR(50) NOT NULL,
  Descripcio VARCHAR(50),
  Ruta VARCHAR(100),
  Tipus VARCHAR(10));

CREATE TABLE Recurs LIKE Contingut;

-- Link tables: a pair is assigned once (the Assigna* procedures fail on a duplicate).
CREATE TABLE AlumnesCurs (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Alumne CHAR(9) NOT NULL REFERENCES Usuari (Id) ON DELETE CASCADE,
  Curs CHAR(15) NOT NULL REFERENCES Curs (Id) ON DELETE CASCADE,
  Nota VARCHAR(10),
  UNIQUE (Alumne, Curs));

CREATE TABLE ContingutsCurs (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Curs CHAR(15) NOT NULL REFERENCES Curs (Id) ON DELETE CASCADE,
  Contingut INT NOT NULL REFERENCES Contingut (Id) ON DELETE CASCADE,
  UNIQUE (Curs, Contingut));

CREATE TABLE RecursosCurs (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Curs CHAR(15) NOT NULL REFERENCES Curs (Id) ON DELETE CASCADE,
  Recurs INT NOT NULL REFERENCES Recurs (Id) ON DELETE CASCADE,
  UNIQUE (Curs, Recurs));

CREATE TABLE TestCurs (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Curs CHAR(15) NOT NULL REFERENCES Curs (Id) ON DELETE CASCADE,
  Test INT NOT NULL REFERENCES Test (IdTest) ON DELETE CASCADE,
  UNIQUE (Curs, Test));

-- Mailbox: a message and what happened to it (Creat, Llegit, Respost).
CREATE TABLE Missatge (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Remitent CHAR(9) NOT NULL,
  Destinatari CHAR(9) NOT NULL,
  Assumpte VARCHAR(50),
  Cos TEXT,
  esNou INT NOT NULL DEFAULT 1);

CREATE TABLE Historial (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Missatge INT NOT NULL,
  Accio VARCHAR(10) NOT NULL,
  Data DATETIME NOT NULL,
  IdUsuari CHAR(9));

-- Tests: questions and answers, and what a student chose.
CREATE TABLE Pregunta (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Text TEXT NOT NULL,
  PuntsRespostaCorrecte DOUBLE NOT NULL DEFAULT 0,
  PuntsRespostaIncorrecte DOUBLE NOT NULL DEFAULT 0);

CREATE TABLE Resposta (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Text TEXT NOT NULL,
  Correcte INT NOT NULL DEFAULT 0);

CREATE TABLE LlistaPregunta (
  Test INT NOT NULL REFERENCES Test (IdTest) ON DELETE CASCADE,
  Pregunta INT NOT NULL REFERENCES Pregunta (Id) ON DELETE CASCADE,
  PRIMARY KEY (Test, Pregunta));

CREATE TABLE LlistaResposta (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Pregunta INT NOT NULL REFERENCES Pregunta (Id) ON DELETE CASCADE,
  Resposta INT NOT NULL UNIQUE REFERENCES Resposta (Id) ON DELETE CASCADE);

CREATE TABLE ResultatTest (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Test INT NOT NULL,
  Curs CHAR(15) NOT NULL,
  Alumne CHAR(9) NOT NULL,
  Realitzat DATE,
  Puntuacio DOUBLE NOT NULL);

-- No key to ResultatTest: the test page writes the chosen answers before the result row.
CREATE TABLE RespostaEscollida (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  ResultatTest INT NOT NULL,
  Resposta INT NOT NULL,
  PuntsPerResposta DOUBLE NOT NULL);
