-- Rows a first login needs: the three profiles and one active administrator
-- (login admin / admin).
INSERT INTO Perfils VALUES ('Administrador'), ('Tutor'), ('Alumne');
INSERT INTO Usuari (Id, Nom, Cognoms, Direccio, Email, DataAlta, Estat, Perfil)
  VALUES ('00000000A', 'Admin', 'QuateRa', '-', 'admin@quatera.local', '2024-01-01', 1,
    'Administrador');
INSERT INTO Autenticacio VALUES ('00000000A', 'admin', 'admin', 1);
