-- Datenbankschema 1
UPDATE tblCaseNorvivex SET semaphore = 0 WHERE semaphore IS NULL;
