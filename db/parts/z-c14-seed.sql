-- Seed rows of helper c14 for tables that other parts create (a_Ciselnik in c16.sql, Z_SYSTEM_GLOBAL_SETTING in
-- core.sql), so this file is named to run after them.
-- Currencies (code list 19: Val_1 name, Val_2 ISO code) and the main trading currency (global setting 8 = CZK), read by
-- payments (Add_Uhrada's currency list), exchange rates and the ČNB download.
IF NOT EXISTS (SELECT ID FROM a_Ciselnik WHERE ID=1901) INSERT INTO a_Ciselnik (ID, CiselnikID, Val_1, Val_2) VALUES (1901, 19, 'Koruna česká', 'CZK');
IF NOT EXISTS (SELECT ID FROM a_Ciselnik WHERE ID=1902) INSERT INTO a_Ciselnik (ID, CiselnikID, Val_1, Val_2) VALUES (1902, 19, 'Euro', 'EUR');
IF NOT EXISTS (SELECT ID FROM a_Ciselnik WHERE ID=1903) INSERT INTO a_Ciselnik (ID, CiselnikID, Val_1, Val_2) VALUES (1903, 19, 'Americký dolar', 'USD');
IF NOT EXISTS (SELECT SET_ID FROM Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID=8) INSERT INTO Z_SYSTEM_GLOBAL_SETTING (SET_ID, SET_VALUE) VALUES (8, '1901');

-- Columns the payment lists read (Synaptic_Doklady_Uhrady, Synaptic_Uhrady_Seznam: the posting accounts of a payment;
-- the document-kind abbreviation) on tables that c15.sql creates.
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_Uhrady' AND COLUMN_NAME = 'UCT_Ucet_MD')
    ALTER TABLE DOKLADY_Uhrady ADD UCT_Ucet_MD nvarchar(50) NULL;
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_Uhrady' AND COLUMN_NAME = 'UCT_Ucet_DL')
    ALTER TABLE DOKLADY_Uhrady ADD UCT_Ucet_DL nvarchar(50) NULL;
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_CIS_Druhy' AND COLUMN_NAME = 'Zkratka')
    ALTER TABLE DOKLADY_CIS_Druhy ADD Zkratka nvarchar(20) NULL;
-- "settled" flag of a document, counted by the receivables overview (CoreOld.POHLEDAVKY_InfoZakaznika) on DOKLADY (c15.sql).
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY' AND COLUMN_NAME = 'Je_Uhrazeno')
    ALTER TABLE DOKLADY ADD Je_Uhrazeno int NULL DEFAULT 0;
