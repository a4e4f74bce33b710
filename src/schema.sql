-- Databáze trezoru: klíč každého účtu pod jeho ID (x_CryptoFile.ZjistiPass).
CREATE TABLE uzivatele (
    ID VARCHAR(50) NOT NULL PRIMARY KEY,
    pass VARCHAR(100) NOT NULL
);
