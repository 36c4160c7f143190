-- The change log (Change_Log), written by the database on update as SQL Server's triggers write it:
-- one row per changed field of a baby, a person (contacts, medical persons), a test, an address
-- or a phone number. change_field is the column name in lower case with spaces for underscores
-- (as Merger.ShouldUpdateFieldBasedOnFieldChangeDate looks it up), party_id the party the row
-- belongs to (a test's baby), test_id the test, merge_view_id the table's merge view
-- (Merger.MergeViews), orig_change_user / orig_change_datetime who changed the row before.
-- Read by procViewChangeLog (007 Tools → Change Log, 008 Tools → Auditing), procLatestChangeForField
-- and the transfer export.

DELIMITER $$

-- procChangeLogWrite: one Change_Log row when the value changed (case counts).
DROP PROCEDURE IF EXISTS procChangeLogWrite$$
CREATE PROCEDURE procChangeLogWrite(IN party_id CHAR(36), IN test_id CHAR(36), IN merge_view_id INT,
    IN change_field VARCHAR(50), IN original_value LONGTEXT, IN new_value LONGTEXT, IN change_user_id VARCHAR(50),
    IN orig_change_user VARCHAR(255), IN orig_change_datetime DATETIME)
BEGIN
    IF NOT (BINARY original_value <=> BINARY new_value) THEN
        INSERT INTO Change_Log (id, party_id, change_field, original_value, new_value, change_datetime, change_user_id,
                                orig_change_datetime, merge_view_id, orig_change_user, test_id)
        VALUES (master.newid(), party_id, change_field, original_value, new_value, NOW(), change_user_id,
                orig_change_datetime, merge_view_id, orig_change_user, test_id);
    END IF;
END$$

DROP TRIGGER IF EXISTS trgBabyChangeLog$$
CREATE TRIGGER trgBabyChangeLog AFTER UPDATE ON Baby FOR EACH ROW
BEGIN
    DECLARE u VARCHAR(50) DEFAULT NEW.change_user_id;
    DECLARE ou VARCHAR(50) DEFAULT OLD.change_user_id;
    DECLARE od DATETIME DEFAULT OLD.change_datetime;
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'last name', OLD.last_name, NEW.last_name, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'first name', OLD.first_name, NEW.first_name, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'middle names', OLD.middle_names, NEW.middle_names, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'birth datetime', OLD.birth_datetime, NEW.birth_datetime, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'gender', OLD.gender, NEW.gender, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'weight', OLD.weight, NEW.weight, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'brn', OLD.brn, NEW.brn, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'multiple', OLD.multiple, NEW.multiple, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'birth order', OLD.birth_order, NEW.birth_order, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'gestation period', OLD.gestation_period, NEW.gestation_period, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'nursery level code', OLD.nursery_level_code, NEW.nursery_level_code, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'total days in any nicu', OLD.total_days_in_any_nicu, NEW.total_days_in_any_nicu, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'current location', OLD.current_location, NEW.current_location, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'parent screening consent', OLD.parent_screening_consent, NEW.parent_screening_consent, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'parent data sharing consent', OLD.parent_data_sharing_consent, NEW.parent_data_sharing_consent, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'deceased', OLD.deceased, NEW.deceased, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'birthing facility id', OLD.birthing_facility_id, NEW.birthing_facility_id, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'responsible facility', OLD.responsible_facility, NEW.responsible_facility, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 3, 'protocol used', OLD.protocol_used, NEW.protocol_used, u, ou, od);
END$$

DROP TRIGGER IF EXISTS trgPersonChangeLog$$
CREATE TRIGGER trgPersonChangeLog AFTER UPDATE ON Person FOR EACH ROW
BEGIN
    DECLARE u VARCHAR(50) DEFAULT NEW.change_user_id;
    DECLARE ou VARCHAR(50) DEFAULT OLD.change_user_id;
    DECLARE od DATETIME DEFAULT OLD.change_datetime;
    CALL procChangeLogWrite(NEW.id, NULL, 2, 'last name', OLD.last_name, NEW.last_name, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 2, 'first name', OLD.first_name, NEW.first_name, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 2, 'middle names', OLD.middle_names, NEW.middle_names, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 2, 'organization', OLD.organization, NEW.organization, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 2, 'gender', OLD.gender, NEW.gender, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 2, 'job title', OLD.job_title, NEW.job_title, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 2, 'preferred language code', OLD.preferred_language_code, NEW.preferred_language_code, u, ou, od);
    CALL procChangeLogWrite(NEW.id, NULL, 2, 'deceased', OLD.deceased, NEW.deceased, u, ou, od);
END$$

DROP TRIGGER IF EXISTS trgTestChangeLog$$
CREATE TRIGGER trgTestChangeLog AFTER UPDATE ON Test FOR EACH ROW
BEGIN
    DECLARE u VARCHAR(50) DEFAULT NEW.change_user_id;
    DECLARE ou VARCHAR(50) DEFAULT OLD.change_user_id;
    DECLARE od DATETIME DEFAULT OLD.change_datetime;
    DECLARE b CHAR(36) DEFAULT (SELECT e.baby_id FROM Event e WHERE e.id = NEW.event_id);
    CALL procChangeLogWrite(b, NEW.ID, 8, 'test type', OLD.test_type, NEW.test_type, u, ou, od);
    CALL procChangeLogWrite(b, NEW.ID, 8, 'ear', OLD.ear, NEW.ear, u, ou, od);
    CALL procChangeLogWrite(b, NEW.ID, 8, 'result', OLD.result, NEW.result, u, ou, od);
    CALL procChangeLogWrite(b, NEW.ID, 8, 'test date', OLD.test_date, NEW.test_date, u, ou, od);
    CALL procChangeLogWrite(b, NEW.ID, 8, 'screener id', OLD.screener_id, NEW.screener_id, u, ou, od);
    CALL procChangeLogWrite(b, NEW.ID, 8, 'test invalid', OLD.test_invalid, NEW.test_invalid, u, ou, od);
    CALL procChangeLogWrite(b, NEW.ID, 8, 'reason for invalid', OLD.reason_for_invalid, NEW.reason_for_invalid, u, ou, od);
END$$

DROP TRIGGER IF EXISTS trgAddressChangeLog$$
CREATE TRIGGER trgAddressChangeLog AFTER UPDATE ON Address FOR EACH ROW
BEGIN
    DECLARE u VARCHAR(50) DEFAULT NEW.change_user_id;
    DECLARE ou VARCHAR(50) DEFAULT OLD.change_user_id;
    DECLARE od DATETIME DEFAULT OLD.change_datetime;
    CALL procChangeLogWrite(NEW.party_id, NULL, 4, 'line 1', OLD.line_1, NEW.line_1, u, ou, od);
    CALL procChangeLogWrite(NEW.party_id, NULL, 4, 'line 2', OLD.line_2, NEW.line_2, u, ou, od);
    CALL procChangeLogWrite(NEW.party_id, NULL, 4, 'city', OLD.city, NEW.city, u, ou, od);
    CALL procChangeLogWrite(NEW.party_id, NULL, 4, 'state', OLD.state, NEW.state, u, ou, od);
    CALL procChangeLogWrite(NEW.party_id, NULL, 4, 'zip', OLD.zip, NEW.zip, u, ou, od);
END$$

DROP TRIGGER IF EXISTS trgPhoneNumberChangeLog$$
CREATE TRIGGER trgPhoneNumberChangeLog AFTER UPDATE ON Phone_Number FOR EACH ROW
BEGIN
    CALL procChangeLogWrite(NEW.party_id, NULL, NULL, 'ph number', OLD.ph_number, NEW.ph_number,
                            NEW.change_user_id, OLD.change_user_id, OLD.change_datetime);
END$$

DELIMITER ;
