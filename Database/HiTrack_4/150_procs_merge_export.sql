-- Procedures of the HiTrack_4 database for the merger (match and merge history, protocol data,
-- post-processing) and the exporters (HTBabyInfoExporter, HTProgramInfoExporter,
-- HTExportHistoryManager).

-- Merge_History_For_Facility rows are named by the merger's GUID and keep the result and counts.
ALTER TABLE `Merge_History_For_Facility` ADD COLUMN IF NOT EXISTS `history_id` CHAR(36) NULL;
ALTER TABLE `Merge_History_For_Facility` ADD COLUMN IF NOT EXISTS `batch_id` CHAR(36) NULL;
ALTER TABLE `Merge_History_For_Facility` ADD COLUMN IF NOT EXISTS `merge_result` TINYINT UNSIGNED NULL;
ALTER TABLE `Merge_History_For_Facility` ADD COLUMN IF NOT EXISTS `total_rows_added` BIGINT NULL;
ALTER TABLE `Merge_History_For_Facility` ADD COLUMN IF NOT EXISTS `total_rows_updated` BIGINT NULL;
ALTER TABLE `Merge_History_For_Facility` ADD COLUMN IF NOT EXISTS `baby_rows_added` BIGINT NULL;
ALTER TABLE `Merge_History_For_Facility` ADD COLUMN IF NOT EXISTS `baby_rows_updated` BIGINT NULL;
ALTER TABLE `HT_Export_History` ADD COLUMN IF NOT EXISTS `user_id` CHAR(36) NULL;

-- vwFacility: the facilities not deleted (the merge services look a user's facility up by id or
-- name in it; the merger translates facility codes with it). Written here because no other file
-- defines it yet.
CREATE OR REPLACE VIEW vwFacility AS
    SELECT f.* FROM Facility f WHERE COALESCE(f.deleted, 'N') <> 'Y';

DELIMITER $$

-- ---------------------------------------------------------------------------------------------
-- Match history and merge history (DacMatchHistory)
-- ---------------------------------------------------------------------------------------------
DROP PROCEDURE IF EXISTS procMatchHistoryCreate$$
CREATE PROCEDURE procMatchHistoryCreate(IN id CHAR(36), IN merge_view_id INT, IN facility_id CHAR(36), IN primary_key CHAR(36),
    IN matched_to CHAR(36), IN manual_match CHAR(1), IN confidence DECIMAL(18,4), IN change_user_id VARCHAR(30), IN batch_id CHAR(36))
BEGIN
    INSERT INTO Match_History_Record (id, merge_view_id, facility_id, primary_key, matched_to, manual_match, confidence,
        change_datetime, change_user_id, batch_id)
    VALUES (id, merge_view_id, facility_id, primary_key, matched_to, manual_match, confidence, NOW(), change_user_id, batch_id);
END$$

-- The HiTrack_4 row (primary_key) an earlier merge of the facility matched this imported key
-- (matched_to) to, latest first.
DROP PROCEDURE IF EXISTS procMatchHistoryCheck$$
CREATE PROCEDURE procMatchHistoryCheck(IN view_id INT, IN facility_id CHAR(36), IN search_for CHAR(36), OUT found_match CHAR(36))
BEGIN
    SET found_match = (SELECT m.primary_key FROM Match_History_Record m
                       WHERE m.merge_view_id = view_id AND m.facility_id = facility_id AND m.matched_to = search_for
                       ORDER BY m.change_datetime DESC LIMIT 1);
END$$

DROP PROCEDURE IF EXISTS procMatchHistoryForBatch$$
CREATE PROCEDURE procMatchHistoryForBatch(IN batch_id CHAR(36), IN view_id INT)
BEGIN
    SELECT m.id, m.merge_view_id, m.facility_id, m.primary_key, m.matched_to, m.manual_match, m.confidence,
           m.change_datetime, m.change_user_id, m.batch_id
    FROM Match_History_Record m
    WHERE m.batch_id = batch_id AND (view_id IS NULL OR view_id = 0 OR m.merge_view_id = view_id)
    ORDER BY m.change_datetime;
END$$

-- A merge of the facility starts unless one is running (started, not finished or invalidated):
-- then preex_merge_datetime is that merge's start and nothing is written.
DROP PROCEDURE IF EXISTS procMergeStartForFacility$$
CREATE PROCEDURE procMergeStartForFacility(IN NewID CHAR(36), IN facility_id CHAR(36), OUT preex_merge_datetime DATETIME, IN batch_id CHAR(36))
BEGIN
    SET preex_merge_datetime = (SELECT MAX(h.started_datetime) FROM Merge_History_For_Facility h
                                WHERE h.facility_id = facility_id AND h.finished_datetime IS NULL AND h.invalidated_datetime IS NULL);
    IF preex_merge_datetime IS NULL THEN
        INSERT INTO Merge_History_For_Facility (history_id, facility_id, batch_id, started_datetime, change_datetime)
        VALUES (NewID, facility_id, batch_id, NOW(), NOW());
    END IF;
END$$

-- Ends the facility's merge (ExistingID) with its result and counts; not_merging_already 'Y'
-- when no such running merge was found.
DROP PROCEDURE IF EXISTS procMergeFinishForFacility$$
CREATE PROCEDURE procMergeFinishForFacility(IN ExistingID CHAR(36), IN facility_id CHAR(36), IN merge_result INT,
    IN total_rows_added BIGINT, IN total_rows_updated BIGINT, OUT not_merging_already VARCHAR(1),
    IN baby_rows_added BIGINT, IN baby_rows_updated BIGINT)
BEGIN
    UPDATE Merge_History_For_Facility h SET h.finished_datetime = NOW(), h.merge_result = merge_result,
        h.total_rows_added = total_rows_added, h.total_rows_updated = total_rows_updated,
        h.baby_rows_added = baby_rows_added, h.baby_rows_updated = baby_rows_updated, h.change_datetime = NOW()
    WHERE h.facility_id = facility_id AND h.finished_datetime IS NULL AND h.invalidated_datetime IS NULL
      AND (ExistingID IS NULL OR h.history_id = ExistingID);
    SET not_merging_already = IF(ROW_COUNT() > 0, 'N', 'Y');
END$$

-- Ends every running merge of the facility as invalid (a merge that never finished).
DROP PROCEDURE IF EXISTS procMergeInvalidateForFacility$$
CREATE PROCEDURE procMergeInvalidateForFacility(IN facility_id CHAR(36), OUT not_merging_already VARCHAR(1))
BEGIN
    UPDATE Merge_History_For_Facility h SET h.invalidated_datetime = NOW(), h.change_datetime = NOW()
    WHERE h.facility_id = facility_id AND h.finished_datetime IS NULL AND h.invalidated_datetime IS NULL;
    SET not_merging_already = IF(ROW_COUNT() > 0, 'N', 'Y');
END$$

DROP PROCEDURE IF EXISTS procMergeHistoryForFacility$$
CREATE PROCEDURE procMergeHistoryForFacility(IN facility_id CHAR(36), IN start_date DATETIME)
BEGIN
    SELECT h.history_id AS id, h.facility_id, h.batch_id, h.started_datetime, h.finished_datetime, h.invalidated_datetime,
           h.merge_result, h.total_rows_added, h.total_rows_updated, h.baby_rows_added, h.baby_rows_updated,
           (SELECT b.source_file FROM HT4Merge.Import_Batch b WHERE b.id = h.batch_id) AS source_file
    FROM Merge_History_For_Facility h
    WHERE h.facility_id = facility_id AND (start_date IS NULL OR h.started_datetime >= start_date)
    ORDER BY h.started_datetime DESC;
END$$

DROP PROCEDURE IF EXISTS procMergeHistoryForFacilityDelete$$
CREATE PROCEDURE procMergeHistoryForFacilityDelete(IN facility_id CHAR(36))
BEGIN
    DELETE FROM Merge_History_For_Facility WHERE Merge_History_For_Facility.facility_id = facility_id;
END$$

-- The latest change_log entry of the party's field (the merge view's table).
DROP PROCEDURE IF EXISTS procLatestChangeForField$$
CREATE PROCEDURE procLatestChangeForField(IN party_id CHAR(36), IN change_field VARCHAR(50), IN merge_view_id INT,
    OUT latest_change DATETIME, OUT change_id CHAR(36))
BEGIN
    SET latest_change = NULL;
    SET change_id = NULL;
    SELECT c.change_datetime, c.id INTO latest_change, change_id FROM Change_Log c
    WHERE c.party_id = party_id AND c.change_field = change_field AND (merge_view_id IS NULL OR c.merge_view_id IS NULL OR c.merge_view_id = merge_view_id)
    ORDER BY c.change_datetime DESC LIMIT 1;
END$$

-- ---------------------------------------------------------------------------------------------
-- Protocol data and post-processing (Merger)
-- ---------------------------------------------------------------------------------------------
DROP PROCEDURE IF EXISTS procGetDataForProtocolState$$
CREATE PROCEDURE procGetDataForProtocolState(IN protocol_id CHAR(36))
BEGIN
    SELECT p.id, p.starting_state, p.starting_stage FROM HTProtocol p WHERE p.id = protocol_id;
END$$

-- A facility the merge added is known to the merging user's facility and uses its protocol.
DROP PROCEDURE IF EXISTS ProcPostProcessFacilityAdd$$
CREATE PROCEDURE ProcPostProcessFacilityAdd(IN facility_id CHAR(36), IN current_user_id CHAR(36), IN change_user_id VARCHAR(50), IN protocol_used CHAR(36))
BEGIN
    INSERT IGNORE INTO Protocol_Used_By_Facility (facility_id, protocol_id, change_datetime, change_user_id)
    SELECT facility_id, protocol_used, NOW(), change_user_id FROM DUAL WHERE protocol_used IS NOT NULL;
END$$

-- After a conversion: the converted babies without a tracking status or state start in the
-- protocol's starting state and stage, with the converting facility responsible.
DROP PROCEDURE IF EXISTS procPostProcessConversion$$
CREATE PROCEDURE procPostProcessConversion(IN conversion_facility CHAR(36), IN user_id CHAR(36), IN association_method INT)
BEGIN
    UPDATE Baby b SET b.responsible_facility = conversion_facility WHERE b.responsible_facility IS NULL;
    UPDATE Baby b JOIN HTProtocol p ON p.id = b.protocol_used
    SET b.baby_state = COALESCE(b.baby_state, p.starting_state), b.baby_ehdi_stage = COALESCE(b.baby_ehdi_stage, p.starting_stage)
    WHERE b.responsible_facility = conversion_facility;
END$$

-- An HT3.5 conversion gets a data source (the next equipment id) at a facility of its own.
DROP PROCEDURE IF EXISTS procCreateConversionSource$$
CREATE PROCEDURE procCreateConversionSource(IN conversion_type INT, IN htuser_id CHAR(36), IN user_name VARCHAR(50),
    INOUT data_source_id INT, INOUT conversion_facility CHAR(36))
BEGIN
    IF conversion_facility IS NULL THEN
        SET conversion_facility = (SELECT f.id FROM Facility f WHERE f.party_name = CONCAT('Conversion ', conversion_type) LIMIT 1);
    END IF;
    IF conversion_facility IS NULL THEN
        SET conversion_facility = master.newid();
        INSERT INTO Party (id, is_person, party_name, change_datetime, change_user_id)
        VALUES (conversion_facility, 'N', CONCAT('Conversion ', conversion_type), NOW(), user_name);
        INSERT INTO Facility (id, party_name, change_datetime, change_user_id)
        VALUES (conversion_facility, CONCAT('Conversion ', conversion_type), NOW(), user_name);
    END IF;
    IF data_source_id IS NULL THEN
        SET data_source_id = (SELECT COALESCE(MAX(e.ID), 0) + 1 FROM Equipment e);
        INSERT INTO Equipment (ID, Equipment_Type, EquipmentName, change_datetime, change_user_id)
        VALUES (data_source_id, conversion_type, CONCAT('Conversion ', conversion_type), NOW(), user_name);
        INSERT INTO Equipment_Used_At_Facility (equip_id, facility_id, change_datetime, change_user_id)
        VALUES (data_source_id, conversion_facility, NOW(), user_name);
    END IF;
END$$

-- ---------------------------------------------------------------------------------------------
-- Export (DACBabyExport, HTBabyInfoExporter, DacProgramInfoExport, HTExportHistoryManager)
-- ---------------------------------------------------------------------------------------------
-- The facility's babies (responsible or born there) born (retrieval_criteria 1) or changed (2)
-- between the dates, narrowed by where_clause (SQL text on the table baby, " and baby.id in ...",
-- as the baby basket's export gives it), and their rows, one result set per dsHT4Merge table in
-- DACBabyExport's order; the code lists; the facility; the exporting facility.
DROP PROCEDURE IF EXISTS procHTExportBabyInfo$$
CREATE PROCEDURE procHTExportBabyInfo(IN retrieval_criteria INT, IN start_date DATETIME, IN end_date DATETIME, IN facility_id CHAR(36), IN where_clause VARCHAR(8000))
BEGIN
    DROP TEMPORARY TABLE IF EXISTS tmp_export_baby;
    CREATE TEMPORARY TABLE tmp_export_baby (id CHAR(36) PRIMARY KEY);
    INSERT IGNORE INTO tmp_export_baby (id)
    SELECT b.id FROM Baby b
    WHERE (b.responsible_facility = facility_id OR b.birthing_facility_id = facility_id
           OR b.responsible_facility IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = facility_id))
      AND COALESCE(b.deleted, 'N') <> 'Y'
      AND (retrieval_criteria = 3
        OR (retrieval_criteria = 1 AND b.birth_datetime BETWEEN start_date AND end_date)
        OR (retrieval_criteria = 2 AND COALESCE(b.record_change_datetime, b.change_datetime) BETWEEN start_date AND end_date));
    IF retrieval_criteria = 3 THEN DELETE FROM tmp_export_baby; END IF;
    IF IFNULL(TRIM(where_clause), '') <> '' THEN
        SET @ht_sql = CONCAT('DELETE FROM tmp_export_baby WHERE id NOT IN (SELECT baby.id FROM Baby baby WHERE 1 = 1 ', where_clause, ')');
        PREPARE ht_stmt FROM @ht_sql;
        EXECUTE ht_stmt;
        DEALLOCATE PREPARE ht_stmt;
    END IF;
    -- The babies and the people and organisations their rows name (contacts, medical persons,
    -- screeners, fitters, responsible persons and organisations, insurers, letter recipients).
    DROP TEMPORARY TABLE IF EXISTS tmp_export_party;
    CREATE TEMPORARY TABLE tmp_export_party (id CHAR(36) PRIMARY KEY);
    INSERT IGNORE INTO tmp_export_party (id) SELECT x.id FROM tmp_export_baby x;
    INSERT IGNORE INTO tmp_export_party (id) SELECT p.id FROM Party p JOIN Contact_Role t ON p.id = t.contact_id WHERE t.for_party_id IN (SELECT x.id FROM tmp_export_baby x);
    INSERT IGNORE INTO tmp_export_party (id) SELECT p.id FROM Party p JOIN Recommended_Action t ON p.id IN (t.medical_person_id, t.resp_person_id, t.resp_party_id) WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x);
    INSERT IGNORE INTO tmp_export_party (id) SELECT p.id FROM Party p JOIN Event t ON p.id = t.medical_person_id WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x);
    INSERT IGNORE INTO tmp_export_party (id) SELECT p.id FROM Party p JOIN Test t ON p.id = t.screener_id JOIN Event e ON e.id = t.event_id WHERE e.baby_id IN (SELECT x.id FROM tmp_export_baby x);
    INSERT IGNORE INTO tmp_export_party (id) SELECT p.id FROM Party p JOIN Amplification t ON p.id = t.fitter_id WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x);
    INSERT IGNORE INTO tmp_export_party (id) SELECT p.id FROM Party p JOIN Hearing_Disposition t ON p.id = t.confirmed_by_person_id WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x);
    INSERT IGNORE INTO tmp_export_party (id) SELECT p.id FROM Party p JOIN Enrollment t ON p.id = t.with_party_id WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x);
    INSERT IGNORE INTO tmp_export_party (id) SELECT p.id FROM Party p JOIN Insurance_Policy t ON p.id IN (t.policy_holder_id, t.insurance_carrier_id) WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x);
    INSERT IGNORE INTO tmp_export_party (id) SELECT p.id FROM Party p JOIN Letter_Copy t ON p.id = t.contact_id WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x);
    INSERT IGNORE INTO tmp_export_party (id) SELECT p.id FROM Party p JOIN Risk_Indicator_Result t ON p.id = t.source_id JOIN Risk_Indicators r ON r.id = t.indicators_id WHERE r.baby_id IN (SELECT x.id FROM tmp_export_baby x);
    SELECT t.* FROM `address` t WHERE t.party_id IN (SELECT y.id FROM tmp_export_party y); -- Address
    SELECT t.* FROM `alias` t WHERE t.person_id IN (SELECT x.id FROM tmp_export_baby x); -- Alias
    SELECT t.* FROM `amplification` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- Amplification
    SELECT t.* FROM `audiogram` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- Audiogram
    SELECT t.* FROM `baby` t WHERE t.id IN (SELECT x.id FROM tmp_export_baby x); -- Baby
    SELECT t.* FROM `contact_role` t WHERE t.for_party_id IN (SELECT x.id FROM tmp_export_baby x); -- Contact_Role
    SELECT t.* FROM `e_mail` t WHERE t.party_id IN (SELECT y.id FROM tmp_export_party y); -- E_mail
    SELECT t.* FROM `event` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- Event
    SELECT t.* FROM `frequency_measurement` t WHERE t.test_id IN (SELECT s.id FROM Test s JOIN Event e ON e.id = s.event_id JOIN tmp_export_baby x ON x.id = e.baby_id); -- Frequency_Measurement
    SELECT t.* FROM `hearing_disposition` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- Hearing_Disposition
    SELECT t.* FROM `insurance_policy` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- Insurance_Policy
    SELECT t.* FROM `letter_copy` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- Letter_Copy
    SELECT t.* FROM `party` t WHERE t.id IN (SELECT y.id FROM tmp_export_party y); -- Party
    SELECT t.* FROM `person` t WHERE t.id IN (SELECT y.id FROM tmp_export_party y); -- Person
    SELECT t.* FROM `person_assigned_medical_id_for_birth_at_facility` t WHERE t.person_id IN (SELECT x.id FROM tmp_export_baby x); -- Person_Assigned_Medical_ID
    SELECT t.* FROM `person_has_ethnicity` t WHERE t.person_id IN (SELECT x.id FROM tmp_export_baby x); -- Person_Has_Ethnicity
    SELECT t.* FROM `person_has_race` t WHERE t.person_id IN (SELECT x.id FROM tmp_export_baby x); -- Person_Has_Race
    SELECT t.* FROM `person_reads_language` t WHERE t.person_id IN (SELECT x.id FROM tmp_export_baby x); -- Person_Reads_Language
    SELECT t.* FROM `phone_number` t WHERE t.party_id IN (SELECT y.id FROM tmp_export_party y); -- Phone_Number
    SELECT t.* FROM `property` t WHERE t.for_party_id IN (SELECT x.id FROM tmp_export_baby x); -- Property
    SELECT t.* FROM `recommended_action` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- Recommended_Action
    SELECT t.* FROM `risk_indicator_result` t WHERE t.indicators_id IN (SELECT r.id FROM Risk_Indicators r JOIN tmp_export_baby x ON x.id = r.baby_id); -- Risk_Indicator_Result
    SELECT t.* FROM `risk_indicators` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- Risk_Indicators
    SELECT t.* FROM `state_history_record` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- State_History_Record
    SELECT NULL AS id FROM DUAL WHERE 1 = 0; -- System_Person: the system persons go as Person rows, where the merge takes them (view 38)
    SELECT t.* FROM `test` t WHERE t.event_id IN (SELECT e.id FROM Event e JOIN tmp_export_baby x ON x.id = e.baby_id); -- Test
    SELECT t.* FROM `transfer` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- Transfer
    SELECT t.* FROM `tracking_status_history_record` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- Tracking_Status_History_Record
    SELECT t.* FROM `most_conclusive_result` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- Most_Conclusive_Result
    SELECT t.* FROM `change_log` t WHERE t.party_id IN (SELECT x.id FROM tmp_export_baby x); -- Change_Log
    SELECT t.* FROM `enrollment` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- Enrollment
    SELECT t.* FROM `contact_role_type` t WHERE 1 = 1; -- Contact_Role_Type
    SELECT t.* FROM `ethnicity` t WHERE 1 = 1; -- Ethnicity
    SELECT t.* FROM `facility` t WHERE t.id = facility_id OR t.id IN (SELECT b.responsible_facility FROM tmp_export_baby x JOIN Baby b ON b.id = x.id); -- Facility
    SELECT t.* FROM `insurance_type` t WHERE 1 = 1; -- Insurance_Type
    SELECT t.* FROM `nursery_level` t WHERE 1 = 1; -- Nursery_Level
    SELECT t.* FROM `object_property_name` t WHERE 1 = 1; -- Object_Property_Name
    SELECT t.* FROM `race` t WHERE 1 = 1; -- Race
    SELECT t.* FROM `world_language` t WHERE 1 = 1; -- World_Language
    SELECT t.* FROM `baby_classification` t WHERE t.baby_id IN (SELECT x.id FROM tmp_export_baby x); -- Baby_Classification
    SELECT t.* FROM `facility` t WHERE t.id = facility_id; -- Exporting_Facility
    DROP TEMPORARY TABLE IF EXISTS tmp_export_baby;
    DROP TEMPORARY TABLE IF EXISTS tmp_export_party;
END$$

-- The core export (flag 1): the babies born between the dates at the facility (or group), with
-- their screening events and tests.
DROP PROCEDURE IF EXISTS procHTExportCore$$
CREATE PROCEDURE procHTExportCore(IN g_or_f_id CHAR(36), IN starting_dob DATETIME, IN ending_dob DATETIME, IN flag INT)
BEGIN
    SELECT b.id, b.last_name, b.first_name, b.middle_names, b.gender, b.birth_datetime, b.weight, b.brn,
           b.responsible_facility, b.birthing_facility_id
    FROM Baby b
    WHERE (b.responsible_facility = g_or_f_id OR b.birthing_facility_id = g_or_f_id
           OR b.responsible_facility IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = g_or_f_id))
      AND b.birth_datetime BETWEEN starting_dob AND ending_dob;
    SELECT e.id, e.baby_id, e.facility_id, e.event_date, e.event_type, t.ID AS test_id, t.test_type, t.ear, t.result, t.test_date
    FROM Event e JOIN Baby b ON b.id = e.baby_id LEFT JOIN Test t ON t.event_id = e.id
    WHERE (b.responsible_facility = g_or_f_id OR b.birthing_facility_id = g_or_f_id
           OR b.responsible_facility IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = g_or_f_id))
      AND b.birth_datetime BETWEEN starting_dob AND ending_dob;
END$$

-- One row per baby of the facility born between the dates, for the flat (CSV) file.
DROP PROCEDURE IF EXISTS procFlatFileExport$$
CREATE PROCEDURE procFlatFileExport(IN facility_id CHAR(36), IN startdob DATETIME, IN enddob DATETIME)
BEGIN
    SELECT b.id, b.last_name, b.first_name, b.gender, b.birth_datetime, b.brn, b.weight,
           (SELECT COUNT(*) FROM Event e JOIN Test t ON t.event_id = e.id WHERE e.baby_id = b.id) AS test_count
    FROM Baby b
    WHERE (b.responsible_facility = facility_id OR b.birthing_facility_id = facility_id)
      AND b.birth_datetime BETWEEN startdob AND enddob
    ORDER BY b.birth_datetime, b.last_name;
END$$

-- The program's set-up the facility (or group) sends along, one result set per table of
-- ProgramInfoDataSet in DacProgramInfoExport's order: the code lists, the facilities, the risk
-- indicators and the facility's early intervention coordinators, audiologists, screeners and
-- physicians (visible_only 'Y': only the visible ones), with every column DSProgramInfo and the text
-- and dBase layouts (Text/DBFFileInfoElementFactory) read: a person's first address, first two phone
-- numbers and first e-mail, as Medical People shows them; an audiologist's signing code (aud_sig,
-- audsig: its code, as the print list signs with it); the facility's code of its state (state_code:
-- facility_code); a screener's or physician's name for the equipment's files (hs_SCRNER_ID,
-- hs_PE_NAME); 0 where the program keeps no value (list_order, marked).
DROP PROCEDURE IF EXISTS procHTExportProgramInfo$$
CREATE PROCEDURE procHTExportProgramInfo(IN g_or_f_id CHAR(36), IN ht_user_id CHAR(36), IN visible_only CHAR(1))
BEGIN
    SELECT t.code, t.alt_code, t.description, t.visibility, t.list_order FROM Contact_Role_Type t
    WHERE visible_only <> 'Y' OR COALESCE(t.visibility, 1) <> 0 ORDER BY t.list_order;
    SELECT t.code, t.alt_code, t.description, t.visibility, t.list_order FROM EHDI_Stage t
    WHERE visible_only <> 'Y' OR COALESCE(t.visibility, 1) <> 0 ORDER BY t.list_order;
    SELECT t.code, t.alt_code, t.description, t.visibility, t.list_order FROM Insurance_Type t
    WHERE visible_only <> 'Y' OR COALESCE(t.visibility, 1) <> 0 ORDER BY t.list_order;
    SELECT t.code, t.alt_code, t.description, t.visibility, t.list_order FROM Nursery_Level t
    WHERE visible_only <> 'Y' OR COALESCE(t.visibility, 1) <> 0 ORDER BY t.list_order;
    SELECT t.code, t.alt_code, t.description, t.visibility, t.list_order, t.possible_values FROM Object_Property_Name t
    WHERE visible_only <> 'Y' OR COALESCE(t.visibility, 1) <> 0 ORDER BY t.list_order;
    SELECT t.code, t.alt_code, t.description, t.visibility, t.list_order FROM Race t
    WHERE visible_only <> 'Y' OR COALESCE(t.visibility, 1) <> 0 ORDER BY t.list_order;
    SELECT t.code, t.alt_code, t.description, t.visibility, t.list_order FROM Tracking_Status t
    WHERE visible_only <> 'Y' OR COALESCE(t.visibility, 1) <> 0 ORDER BY t.list_order;
    SELECT t.code, t.alt_code, t.description, t.visibility, t.list_order FROM Test_Result t
    WHERE visible_only <> 'Y' OR COALESCE(t.visibility, 1) <> 0 ORDER BY t.list_order;
    SELECT t.code, t.alt_code, t.description, t.visibility, t.list_order FROM Test_Type t
    WHERE visible_only <> 'Y' OR COALESCE(t.visibility, 1) <> 0 ORDER BY t.list_order;
    SELECT t.code, t.alt_code, t.description, t.visibility, t.list_order FROM World_Language t
    WHERE visible_only <> 'Y' OR COALESCE(t.visibility, 1) <> 0 ORDER BY t.list_order;
    SELECT f.id, f.party_name, f.alt_id, f.visibility, 0 AS list_order, f.facility_code AS state_code FROM Facility f
    WHERE (f.id = g_or_f_id OR f.id IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = g_or_f_id))
      AND (visible_only <> 'Y' OR COALESCE(f.visibility, 1) <> 0);
    SELECT r.* FROM Risk_Indicator r WHERE visible_only <> 'Y' OR COALESCE(r.visibility, 1) <> 0 ORDER BY r.list_order;
    SELECT p.id, p.alt_id, p.last_name, p.first_name, p.organization, p.visibility, 0 AS list_order, 0 AS marked,
           a.line_1 AS Address_Line1, a.line_2 AS Address_Line2, a.city, a.state, a.zip,
           (SELECT ph.ph_number FROM Phone_Number ph WHERE ph.party_id = p.id ORDER BY ph.change_datetime LIMIT 1) AS phone_number1,
           (SELECT ph.ph_number FROM Phone_Number ph WHERE ph.party_id = p.id ORDER BY ph.change_datetime LIMIT 1 OFFSET 1) AS phone_number2,
           (SELECT e.email_address FROM E_mail e WHERE e.party_id = p.id ORDER BY e.change_datetime LIMIT 1) AS email_address
      FROM Person p LEFT JOIN Address a ON a.id = (SELECT a2.id FROM Address a2 WHERE a2.party_id = p.id ORDER BY a2.change_datetime LIMIT 1)
    WHERE p.system_use_type = 'CCCCCCCC-FA1C-4398-9230-045D3CE59651' AND p.id IN (SELECT k.party_id FROM Party_Known_To_Facility k WHERE k.facility_id = g_or_f_id
           OR k.facility_id IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = g_or_f_id)) AND (visible_only <> 'Y' OR COALESCE(p.visibility, 1) <> 0);
    SELECT p.id, p.organization, p.party_name, p.alt_id, p.alt_id AS aud_sig, p.alt_id AS audsig, p.visibility, 0 AS list_order FROM Person p
    WHERE p.system_use_type = 'CCCCCCCC-FA1C-4398-9230-045D3CE59642' AND p.id IN (SELECT k.party_id FROM Party_Known_To_Facility k WHERE k.facility_id = g_or_f_id
           OR k.facility_id IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = g_or_f_id)) AND (visible_only <> 'Y' OR COALESCE(p.visibility, 1) <> 0);
    SELECT p.id, p.last_name, p.first_name, p.party_name, p.party_name AS hs_SCRNER_ID, p.alt_id, p.visibility, 0 AS list_order FROM Person p
    WHERE p.system_use_type = 'CCCCCCCC-FA1C-4398-9230-045D3CE59648' AND p.id IN (SELECT k.party_id FROM Party_Known_To_Facility k WHERE k.facility_id = g_or_f_id
           OR k.facility_id IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = g_or_f_id)) AND (visible_only <> 'Y' OR COALESCE(p.visibility, 1) <> 0);
    SELECT p.id, p.last_name, p.first_name, p.organization, p.party_name, p.party_name AS hs_PE_NAME, p.alt_id, p.visibility, 0 AS list_order, 0 AS marked,
           a.line_1 AS Address_Line1, a.line_2 AS Address_Line2, a.city, a.state, a.zip,
           (SELECT ph.ph_number FROM Phone_Number ph WHERE ph.party_id = p.id ORDER BY ph.change_datetime LIMIT 1) AS phone_number1,
           (SELECT ph.ph_number FROM Phone_Number ph WHERE ph.party_id = p.id ORDER BY ph.change_datetime LIMIT 1 OFFSET 1) AS phone_number2,
           (SELECT e.email_address FROM E_mail e WHERE e.party_id = p.id ORDER BY e.change_datetime LIMIT 1) AS email_address
      FROM Person p LEFT JOIN Address a ON a.id = (SELECT a2.id FROM Address a2 WHERE a2.party_id = p.id ORDER BY a2.change_datetime LIMIT 1)
    WHERE p.system_use_type = 'CCCCCCCC-FA1C-4398-9230-045D3CE59641' AND p.id IN (SELECT k.party_id FROM Party_Known_To_Facility k WHERE k.facility_id = g_or_f_id
           OR k.facility_id IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = g_or_f_id)) AND (visible_only <> 'Y' OR COALESCE(p.visibility, 1) <> 0);
END$$

DROP PROCEDURE IF EXISTS procInsertExportHistoryRecord$$
CREATE PROCEDURE procInsertExportHistoryRecord(IN facility_id CHAR(36), IN export_desc VARCHAR(100), IN TOTAL_BABIES_EXPORTED INT,
    IN TOTAL_ROWS_EXPORTED INT, IN start_date_criteria DATETIME, IN end_date_criteria DATETIME, IN user_id CHAR(36))
BEGIN
    INSERT INTO HT_Export_History (facility_id, export_desc, export_date, total_babies_exported, total_rows_exported,
        start_date_criteria, end_date_criteria, user_id, change_datetime)
    VALUES (facility_id, export_desc, NOW(), TOTAL_BABIES_EXPORTED, TOTAL_ROWS_EXPORTED, start_date_criteria,
        end_date_criteria, user_id, NOW());
END$$

DROP PROCEDURE IF EXISTS procGetExportHistoryForFacility$$
CREATE PROCEDURE procGetExportHistoryForFacility(IN facility_id CHAR(36))
BEGIN
    SELECT h.id, h.facility_id, h.export_desc, h.export_date, h.total_babies_exported, h.total_rows_exported,
           h.start_date_criteria, h.end_date_criteria, h.user_id
    FROM HT_Export_History h WHERE h.facility_id = facility_id ORDER BY h.export_date DESC;
END$$

-- The end of the facility's latest transfer (its end date criterion), 1900-01-01 when none.
DROP FUNCTION IF EXISTS funcGetMaxExportDateForFacility$$
CREATE FUNCTION funcGetMaxExportDateForFacility(facility_id CHAR(36)) RETURNS DATETIME
BEGIN
    RETURN COALESCE((SELECT MAX(h.end_date_criteria) FROM HT_Export_History h WHERE h.facility_id = facility_id), '1900-01-01');
END$$

DELIMITER ;
