-- The example's sample operator JAN with the password "haslo" (stored as JK_Kr makes it).
CREATE TABLE IF NOT EXISTS JK_Operatorzy (Aplikacja VARCHAR(50), Operator VARCHAR(50), Haslo VARCHAR(255),
  Param_1 BIT, Param_2 BIT, Param_3 BIT, Param_4 BIT, Param_5 BIT, Param_6 BIT, Param_7 BIT, Param_8 BIT, Param_9 BIT,
  ParamT_1 VARCHAR(255), ParamT_2 VARCHAR(255), ParamT_3 VARCHAR(255), ParamT_4 VARCHAR(255), ParamT_5 VARCHAR(255),
  ParamT_6 VARCHAR(255), ParamT_7 VARCHAR(255), ParamT_8 VARCHAR(255), ParamT_9 VARCHAR(255));
SET @aplikacja = 'Przyklad', @operator = 'JAN', @haslo = '8UzSqYKxy9CP8mwpDUQK2Q==', @param_1 = 1, @paramt_1 = 'Kierownik';
PREPARE Usun FROM 'DELETE FROM JK_Operatorzy WHERE Aplikacja = ? AND Operator = ?';
EXECUTE Usun USING @aplikacja, @operator;
PREPARE Dodaj FROM 'INSERT INTO JK_Operatorzy (Aplikacja, Operator, Haslo, Param_1, ParamT_1) VALUES (?, ?, ?, ?, ?)';
EXECUTE Dodaj USING @aplikacja, @operator, @haslo, @param_1, @paramt_1;
