-- Procedures for letters (003 LetterGenerator, DacLetterCopy, DacPendingLetters,
-- DacLetterIsForStateAndBabyRole, DacMergeFieldsForLetterTemplates; 007/008 letter screens).
-- Parameters are named as the callers' SqlParameters without '@'; columns are written with their
-- table alias, since a parameter wins over a column of the same name.
--
-- A letter copy (Letter_Copy) is one letter for one baby, requested by hand (LetterGenerator
-- RequestLetters, manual_request 'Y') or by a state change: when a baby enters a state, the
-- trigger trgBabyStateRequestsLetters requests each letter Letter_Is_For_State_And_Baby_Role names
-- for that state and the baby's responsible facility uses (Letter_Usage), unless the same letter
-- is already pending for the baby there. A copy is pending while inQueue is 'Y'; its text
-- (Letter_Copy_File, data_format 1 RTF / 2 Word) is made by LetterGenerator from the letter's
-- template (Letter_Template_Custom: the facility's own, else the default with for_facility_id NULL)
-- and the data procGetLetterData returns. Marking it printed ('Y') or never to print ('N') takes it
-- out of the queue into the history; a resend is a new pending copy.
--
-- RTF templates (data_format 1) hold no merge fields in their text: each field's position in the
-- text is a Merge_Fields_for_Letter_Templates_Custom row (as LetterGenerator.ExtractMergeFields
-- stores them), and Letter_Merge_Fields.merge_field names the column of the letter data it takes
-- (belongs_to_group n = result set n + 2 of procGetLetterData; "Header" and "Footer" are built by
-- LetterGenerator).

-- Columns and tables the procedures need that the schema lacks.
ALTER TABLE `Letter_Copy_File` ADD COLUMN IF NOT EXISTS `data_format` TINYINT NULL;

CREATE TABLE IF NOT EXISTS `Letter_Batch` (
    `id` CHAR(36) NOT NULL,
    `facility_id` CHAR(36) NULL,
    `printed_on` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

-- ---------------------------------------------------------------------------------------------
-- Seed rows: merge fields, the letters each state requests, one default RTF template per letter
-- the states request.
-- ---------------------------------------------------------------------------------------------

INSERT IGNORE INTO `Letter_Merge_Fields` (`id`, `merge_field`, `merge_field_desc`, `belongs_to_group`) VALUES
  ('BB6C6583-B12D-54DD-83F7-EBC083237AEC', 'Baby_Name', 'Baby: Name', 0),
  ('B9A165B8-D40B-5083-A579-C15F56E4AB44', 'Baby_First_Name', 'Baby: First Name', 0),
  ('D47086DC-9991-536A-81F7-0F91F332FBDC', 'Baby_Last_Name', 'Baby: Last Name', 0),
  ('4FF49F0A-111B-5531-848E-F1B52E85B2CE', 'Birth_Datetime', 'Baby: Date of Birth', 0),
  ('4A0B1EF6-1A13-5C9A-AE56-85570FA45CC8', 'Medical_Id', 'Baby: Medical ID', 0),
  ('64686AA2-F1FB-5538-9E6F-1941DCD11FBC', 'Birth_Hospital', 'Baby: Birth Hospital', 0),
  ('857AFACD-D105-5ADB-870C-6D9C95F8DA91', 'Parent_Name', 'Primary Contact: Name', 0),
  ('D2F6FC60-7B4F-5E79-B072-37DAD76E64FB', 'Physician_Name', 'Primary Care Provider: Name', 0),
  ('A7C0DCAA-51B2-5D5B-9508-58E75CD4CA69', 'Milestone_1_Date', 'Baby: First Milestone Date', 0),
  ('B35C30F7-CA57-5A4D-819D-184728FEC97F', 'Milestone_2_Date', 'Baby: Second Milestone Date', 0),
  ('9CC0D283-BBB8-5796-B944-602DA4EBF0A8', 'Milestone_3_Date', 'Baby: Third Milestone Date', 0),
  ('4F7A12D4-109B-5F4B-8634-5B708EA7FE7A', 'Left_Ear_Inpatient_Results', 'Screening: Inpatient Left Ear', 0),
  ('7E770855-72C6-51B0-BF85-AD52A813271F', 'Right_Ear_Inpatient_Results', 'Screening: Inpatient Right Ear', 0),
  ('5F5AD705-B99D-5AAE-9F89-3B5F673FC842', 'Left_Ear_Outpatient_Results', 'Screening: Outpatient Left Ear', 0),
  ('79EE3B15-0E4A-523F-88AA-E56BECA84E5E', 'Right_Ear_Outpatient_Results', 'Screening: Outpatient Right Ear', 0),
  ('A84B51A5-3D29-5958-B8C3-730F922D1CF6', 'Header', 'Letter Header (recipient and child)', 0),
  ('EE41DB05-BA2D-5245-A1D5-31E64A7704E6', 'Hospital_Name', 'Facility: Name', 1),
  ('E609AF7E-9084-5003-A0F7-F7D40EB7A3EE', 'Hospital_Coordinator', 'Facility: Coordinator', 1),
  ('E9BA8BD3-FE94-5D28-8E9E-27D1D6C21770', 'Hospital_Address', 'Facility: Coordinator Address', 1),
  ('5E56864A-DA9D-5EB0-8C18-4D9662370145', 'Hospital_Phone', 'Facility: Coordinator Phone', 1),
  ('B22AFA0C-3A3E-5045-AE9C-D0ECE13CCB16', 'Letter_Date', 'Letter Date', 1),
  ('CDEDC8A3-1533-5735-A0EE-EDF6DE47D671', 'Footer', 'Letter Footer (signature)', 1),
  ('1CC9A905-0DFD-5E72-B952-497ACF905FF5', 'Risk_Indicators', 'Risk Indicators', 2),
  ('BAB78474-5AF5-5DC1-8C1E-0058565A94B2', 'Ear,Disposition,Degree_Of_Loss', 'Hearing Disposition Table', 3),
  ('97E3D98D-A006-544D-A5C4-52FD0F226E81', 'Recommended_Action', 'Recommended Action', 4),
  ('AA6E0B6D-7BDC-517B-A932-826AEF70117B', 'Target_Date', 'Recommended Action: Target Date', 4),
  ('684E6604-65DE-559F-B137-A8D1E2C31FDD', 'EI_Program_Name', 'EI Program: Name', 5),
  ('0A124B86-F6A6-562C-A62B-837354DFB2F7', 'EI_Program_Address', 'EI Program: Address', 5);

-- The letters a state requests, for each recipient role (the letter's recipient_role).
INSERT IGNORE INTO `Letter_Is_For_State_And_Baby_Role` (`letter_id`, `state_code`, `baby_role_code`, `use_criteria`, `change_datetime`, `change_user_id`)
SELECT l.id, r.state_code, l.recipient_role, NULL, '2026-01-01 00:00:00', 'admin'
  FROM Letter l
  JOIN (SELECT 'CCCCCCCC-FA1C-4398-9230-045D3CE59800' AS letter_id, 'BBBBBBBB-FA1C-4398-9230-045D3CE59659' AS state_code -- Passed Screening
        UNION ALL SELECT 'CCCCCCCC-FA1C-4398-9230-045D3CE59801', 'BBBBBBBB-FA1C-4398-9230-045D3CE59659'
        UNION ALL SELECT 'CCCCCCCC-FA1C-4398-9230-045D3CE59802', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650' -- Need Outpatient Appointment
        UNION ALL SELECT 'CCCCCCCC-FA1C-4398-9230-045D3CE59803', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650'
        UNION ALL SELECT 'CCCCCCCC-FA1C-4398-9230-045D3CE59810', 'BBBBBBBB-FA1C-4398-9230-045D3CE59654' -- Need Evaluation Appointment
        UNION ALL SELECT 'CCCCCCCC-FA1C-4398-9230-045D3CE59811', 'BBBBBBBB-FA1C-4398-9230-045D3CE59654'
        UNION ALL SELECT 'CCCCCCCC-FA1C-4398-9230-045D3CE59814', 'BBBBBBBB-FA1C-4398-9230-045D3CE59656' -- Risk Monitoring
        UNION ALL SELECT 'CCCCCCCC-FA1C-4398-9230-045D3CE59815', 'BBBBBBBB-FA1C-4398-9230-045D3CE59656'
        UNION ALL SELECT 'CCCCCCCC-FA1C-4398-9230-045D3CE5981C', 'BBBBBBBB-FA1C-4398-9230-045D3CE59684' -- Referred for Intervention
        UNION ALL SELECT 'CCCCCCCC-FA1C-4398-9230-045D3CE5981D', 'BBBBBBBB-FA1C-4398-9230-045D3CE59684'
        UNION ALL SELECT 'CCCCCCCC-FA1C-4398-9230-045D3CE59820', 'BBBBBBBB-FA1C-4398-9230-045D3CE59684') r
    ON r.letter_id = l.id;

-- Settings -> Letters -> Criteria (LetterGenerator.LetterIsForClassificationsDataTable): each pair
-- of classifications, inpatient (condition2) + outpatient (condition1), with which the screening
-- transitions bring a baby into a state above, for each letter that state requests.
INSERT IGNORE INTO `Letter_Qualification` (`id`, `letter_id`, `condition1_code`, `condition2_code`, `change_datetime`, `change_user_id`)
SELECT UPPER(CONCAT_WS('-', SUBSTR(h, 1, 8), SUBSTR(h, 9, 4), SUBSTR(h, 13, 4), SUBSTR(h, 17, 4), SUBSTR(h, 21, 12))),
       x.letter_id, x.outpatient, x.inpatient, '2026-01-01 00:00:00', 'admin'
  FROM (SELECT MD5(CONCAT(r.letter_id, q.inpatient, q.outpatient)) AS h, r.letter_id, q.inpatient, q.outpatient
          FROM (SELECT DISTINCT letter_id, state_code FROM Letter_Is_For_State_And_Baby_Role) r
          JOIN (SELECT 'BBBBBBBB-FA1C-4398-9230-045D3CE59659' AS state_code, 'A1D54BAB-E500-0000-0000-00000000001A' AS inpatient, 'A1D54BAB-E500-0000-0000-000000000069' AS outpatient -- Passed Screening: Inpatient Pass + No Outpatient Information
                UNION ALL SELECT 'BBBBBBBB-FA1C-4398-9230-045D3CE59659', 'A1D54BAB-E500-0000-0000-00000000001B', 'A1D54BAB-E500-0000-0000-000000000061' -- Inpatient Referred + Outpatient Pass
                UNION ALL SELECT 'BBBBBBBB-FA1C-4398-9230-045D3CE59659', 'A1D54BAB-E500-0000-0000-00000000003A', 'A1D54BAB-E500-0000-0000-000000000061' -- Missed Inpatient Screening + Outpatient Pass
                UNION ALL SELECT 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', 'A1D54BAB-E500-0000-0000-00000000001B', 'A1D54BAB-E500-0000-0000-000000000069' -- Need Outpatient Appointment
                UNION ALL SELECT 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', 'A1D54BAB-E500-0000-0000-00000000003A', 'A1D54BAB-E500-0000-0000-000000000069'
                UNION ALL SELECT 'BBBBBBBB-FA1C-4398-9230-045D3CE59654', 'A1D54BAB-E500-0000-0000-00000000001B', 'A1D54BAB-E500-0000-0000-000000000062' -- Need Evaluation Appointment
                UNION ALL SELECT 'BBBBBBBB-FA1C-4398-9230-045D3CE59654', 'A1D54BAB-E500-0000-0000-00000000003A', 'A1D54BAB-E500-0000-0000-000000000062') q
            ON q.state_code = r.state_code) x;

DELIMITER $$

-- ---------------------------------------------------------------------------------------------
-- Helpers
-- ---------------------------------------------------------------------------------------------

-- funcLetterRecipient: the baby's contact in the letter's recipient role (the latest one whose
-- role has not ended).
DROP FUNCTION IF EXISTS funcLetterRecipient$$
CREATE FUNCTION funcLetterRecipient(baby_id CHAR(36), letter_id CHAR(36)) RETURNS CHAR(36)
READS SQL DATA
BEGIN
    RETURN (SELECT cr.contact_id
              FROM Contact_Role cr
              JOIN Letter l ON l.id = letter_id AND l.recipient_role = cr.contact_role_type
             WHERE cr.for_party_id = baby_id AND (cr.role_end IS NULL OR cr.role_end > NOW())
             ORDER BY cr.role_start DESC, cr.change_datetime DESC
             LIMIT 1);
END$$

-- funcPartyFullName: a person's first and last name, else the party's name.
DROP FUNCTION IF EXISTS funcPartyFullName$$
CREATE FUNCTION funcPartyFullName(party_id CHAR(36)) RETURNS VARCHAR(255)
READS SQL DATA
BEGIN
    RETURN IFNULL((SELECT NULLIF(TRIM(CONCAT_WS(' ', pe.first_name, pe.last_name)), '') FROM Person pe WHERE pe.id = party_id),
                  (SELECT pa.party_name FROM Party pa WHERE pa.id = party_id));
END$$

-- procLetterExistsForBaby (a function: its value is the RPC's return value): 1 when the letter is
-- already pending for the baby at the facility (any facility when none is given), else 0.
DROP FUNCTION IF EXISTS procLetterExistsForBaby$$
CREATE FUNCTION procLetterExistsForBaby(baby_id CHAR(36), letter_id CHAR(36), facility_id CHAR(36)) RETURNS INT
READS SQL DATA
BEGIN
    RETURN IF(EXISTS(SELECT 1 FROM Letter_Copy lc
                      WHERE lc.baby_id = baby_id AND lc.letter_id = letter_id
                        AND (facility_id IS NULL OR lc.facility_id = facility_id)
                        AND lc.inQueue = 'Y' AND lc.printed_on IS NULL), 1, 0);
END$$

-- A state change requests the letters of the new state (see the top of this file). Deceased
-- babies get none.
DROP TRIGGER IF EXISTS trgBabyStateRequestsLetters$$
CREATE TRIGGER trgBabyStateRequestsLetters AFTER UPDATE ON Baby FOR EACH ROW
BEGIN
    IF NEW.baby_state IS NOT NULL AND NOT (NEW.baby_state <=> OLD.baby_state)
       AND IFNULL(NEW.deceased, 'N') <> 'Y' AND NEW.responsible_facility IS NOT NULL THEN
        INSERT INTO Letter_Copy (id, letter_id, contact_id, baby_id, language_code, generated_on, printed_on,
                                 facility_id, inQueue, manual_request, change_datetime, change_user_id)
        SELECT master.newid(), r.letter_id, NULL, NEW.id, NULL, NULL, NULL,
               u.facility_id, 'Y', 'N', NOW(), NEW.change_user_id
          FROM (SELECT DISTINCT x.letter_id FROM Letter_Is_For_State_And_Baby_Role x WHERE x.state_code = NEW.baby_state) r
          JOIN Letter_Usage u ON u.letter_id = r.letter_id AND u.facility_id = NEW.responsible_facility
          JOIN Letter l ON l.id = r.letter_id AND l.date_obsoleted IS NULL
         WHERE procLetterExistsForBaby(NEW.id, r.letter_id, u.facility_id) = 0;
    END IF;
END$$

-- ---------------------------------------------------------------------------------------------
-- Letter copies (DacLetterCopy: LetterCopyDataSet)
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procLetterCopyList$$
CREATE PROCEDURE procLetterCopyList(IN Letter_Copy_id CHAR(36))
BEGIN
    SELECT lc.id AS Letter_Copy_id, lc.letter_id AS Letter_Copy_letter_id, lc.contact_id AS Letter_Copy_contact_id,
           lc.baby_id AS Letter_Copy_baby_id, lc.language_code AS Letter_Copy_language_code,
           lc.generated_on AS Letter_Copy_generated_on, lc.printed_on AS Letter_Copy_printed_on,
           lc.sent_on AS Letter_Copy_sent_on, lc.change_datetime AS Letter_Copy_change_datetime,
           lc.change_user_id AS Letter_Copy_change_user_id, lc.archive_file AS Letter_Copy_archive_file,
           lc.inQueue AS Letter_Copy_in_queue, lc.facility_id, lc.manual_request
      FROM Letter_Copy lc
     WHERE lc.id = Letter_Copy_id;
END$$

-- A new copy is pending unless it is already printed.
DROP PROCEDURE IF EXISTS procLetterCopyInsert$$
CREATE PROCEDURE procLetterCopyInsert(IN Letter_Copy_id CHAR(36), IN Letter_Copy_letter_id CHAR(36),
    IN Letter_Copy_contact_id CHAR(36), IN Letter_Copy_baby_id CHAR(36), IN Letter_Copy_language_code CHAR(36),
    IN Letter_Copy_generated_on DATETIME, IN Letter_Copy_printed_on DATETIME, IN Letter_Copy_sent_on DATETIME,
    IN Letter_Copy_change_datetime DATETIME, IN Letter_Copy_change_user_id VARCHAR(50),
    IN Letter_Copy_archive_file VARCHAR(255), IN facility_id CHAR(36), IN manual_request CHAR(1))
BEGIN
    INSERT INTO Letter_Copy (id, letter_id, contact_id, baby_id, language_code, generated_on, printed_on, sent_on,
                             change_datetime, change_user_id, archive_file, facility_id, inQueue, manual_request)
    VALUES (Letter_Copy_id, Letter_Copy_letter_id, Letter_Copy_contact_id, Letter_Copy_baby_id, Letter_Copy_language_code,
            Letter_Copy_generated_on, Letter_Copy_printed_on, Letter_Copy_sent_on,
            IFNULL(Letter_Copy_change_datetime, NOW()), Letter_Copy_change_user_id, Letter_Copy_archive_file,
            facility_id, IF(Letter_Copy_printed_on IS NULL, 'Y', 'N'), manual_request);
END$$

DROP PROCEDURE IF EXISTS procLetterCopyUpdate$$
CREATE PROCEDURE procLetterCopyUpdate(IN Letter_Copy_id CHAR(36), IN Letter_Copy_letter_id CHAR(36),
    IN Letter_Copy_contact_id CHAR(36), IN Letter_Copy_baby_id CHAR(36), IN Letter_Copy_language_code CHAR(36),
    IN Letter_Copy_generated_on DATETIME, IN Letter_Copy_printed_on DATETIME, IN Letter_Copy_sent_on DATETIME,
    IN Letter_Copy_change_datetime DATETIME, IN Letter_Copy_change_user_id VARCHAR(50),
    IN Letter_Copy_archive_file VARCHAR(255), IN facility_id CHAR(36), IN manual_request CHAR(1))
BEGIN
    UPDATE Letter_Copy lc
       SET lc.letter_id = Letter_Copy_letter_id, lc.contact_id = Letter_Copy_contact_id, lc.baby_id = Letter_Copy_baby_id,
           lc.language_code = Letter_Copy_language_code, lc.generated_on = Letter_Copy_generated_on,
           lc.printed_on = Letter_Copy_printed_on, lc.sent_on = Letter_Copy_sent_on, lc.change_datetime = NOW(),
           lc.change_user_id = IFNULL(Letter_Copy_change_user_id, lc.change_user_id),
           lc.archive_file = Letter_Copy_archive_file, lc.facility_id = facility_id, lc.manual_request = manual_request
     WHERE lc.id = Letter_Copy_id;
END$$

DROP PROCEDURE IF EXISTS procLetterCopyDelete$$
CREATE PROCEDURE procLetterCopyDelete(IN Letter_Copy_id CHAR(36))
BEGIN
    DELETE f FROM Letter_Copy_File f WHERE f.id = Letter_Copy_id;
    DELETE lc FROM Letter_Copy lc WHERE lc.id = Letter_Copy_id;
END$$

-- The stored text of a letter copy (replacing any earlier text).
DROP PROCEDURE IF EXISTS procLetterCopyFileInsert$$
CREATE PROCEDURE procLetterCopyFileInsert(IN id CHAR(36), IN letter_data LONGBLOB, IN data_format TINYINT)
BEGIN
    DELETE f FROM Letter_Copy_File f WHERE f.id = id;
    INSERT INTO Letter_Copy_File (id, letter_data, data_format) VALUES (id, letter_data, data_format);
END$$

DROP PROCEDURE IF EXISTS procLetterCopyFileRetrieve$$
CREATE PROCEDURE procLetterCopyFileRetrieve(IN id CHAR(36))
BEGIN
    SELECT f.id, f.letter_data, f.data_format FROM Letter_Copy_File f WHERE f.id = id;
END$$

-- ---------------------------------------------------------------------------------------------
-- Pending letters (DacPendingLetters: PendingLettersDataSet) and history
-- ---------------------------------------------------------------------------------------------

-- procLettersCheck: the pending copies of the facility (one baby's when baby_id is given; with
-- allow_regen 'Y' also those other facilities requested for the facility's babies; with
-- include_ip 'N' none of babies still in inpatient screening; with override_startdate only those
-- requested since then), then a row with the count of the baby's (or the facility's babies')
-- letters pending at other facilities and the date letters were last pulled (the override, else
-- the facility's last letter batch).
DROP PROCEDURE IF EXISTS procLettersCheck$$
CREATE PROCEDURE procLettersCheck(IN facility_id CHAR(36), IN allow_regen VARCHAR(1), IN baby_id CHAR(36),
    IN just_checking_count INT, IN override_startdate DATETIME, IN include_ip VARCHAR(1))
BEGIN
    SELECT lc.id AS Letter_Copy_id, lc.letter_id AS Letter_Copy_letter_id, lc.baby_id AS Letter_Copy_baby_id,
           lc.archive_file AS Letter_Copy_archive_file, lc.generated_on AS Letter_Copy_generated_on,
           lc.printed_on AS Letter_Copy_printed_on, lc.change_datetime AS Letter_Copy_change_datetime,
           lc.change_user_id AS Letter_Copy_change_user_id, lc.facility_id,
           CONCAT(IFNULL(b.last_name, ''), ', ', IFNULL(b.first_name, '')) AS Baby_FullName, b.birth_datetime,
           l.id AS Letter_id, l.title AS Letter_title, l.description AS Letter_description,
           CAST(IFNULL(lc.contact_id, funcLetterRecipient(lc.baby_id, lc.letter_id)) AS CHAR(40)) AS Contact_id,
           funcPartyFullName(IFNULL(lc.contact_id, funcLetterRecipient(lc.baby_id, lc.letter_id))) AS Contact_FullName,
           IF(lc.printed_on IS NULL, 'N', 'Y') AS is_printed,
           (SELECT c.description FROM Baby_Classification bc JOIN HTClassification c ON c.code = bc.classf_code
              JOIN Classification_Is_For_Stage cs ON cs.classf_code = bc.classf_code AND cs.stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643'
             WHERE bc.baby_id = lc.baby_id ORDER BY bc.change_datetime DESC LIMIT 1) AS IP_Class,
           (SELECT IFNULL(bc.outcome_date, bc.change_datetime) FROM Baby_Classification bc
              JOIN Classification_Is_For_Stage cs ON cs.classf_code = bc.classf_code AND cs.stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643'
             WHERE bc.baby_id = lc.baby_id ORDER BY bc.change_datetime DESC LIMIT 1) AS IP_date,
           (SELECT c.description FROM Baby_Classification bc JOIN HTClassification c ON c.code = bc.classf_code
              JOIN Classification_Is_For_Stage cs ON cs.classf_code = bc.classf_code AND cs.stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59652'
             WHERE bc.baby_id = lc.baby_id ORDER BY bc.change_datetime DESC LIMIT 1) AS OP_Class,
           (SELECT IFNULL(bc.outcome_date, bc.change_datetime) FROM Baby_Classification bc
              JOIN Classification_Is_For_Stage cs ON cs.classf_code = bc.classf_code AND cs.stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59652'
             WHERE bc.baby_id = lc.baby_id ORDER BY bc.change_datetime DESC LIMIT 1) AS OP_date,
           CAST(f.id AS CHAR(40)) AS LCF_id,
           CASE f.data_format WHEN 1 THEN 'RTF' WHEN 2 THEN 'DOCX' ELSE '' END AS data_format
      FROM Letter_Copy lc
      JOIN Baby b ON b.id = lc.baby_id
      JOIN Letter l ON l.id = lc.letter_id
      LEFT JOIN Letter_Copy_File f ON f.id = lc.id
     WHERE lc.inQueue = 'Y' AND lc.printed_on IS NULL
       AND (baby_id IS NULL OR lc.baby_id = baby_id)
       AND (lc.facility_id = facility_id
            OR (allow_regen = 'Y' AND lc.baby_id IN (SELECT k.party_id FROM vwPartyInFacilityOrGroup k WHERE k.g_or_f_id = facility_id)))
       AND (IFNULL(include_ip, 'N') = 'Y'
            OR NOT EXISTS (SELECT 1 FROM Protocol_State ps WHERE ps.code = b.baby_state AND ps.parent_state_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59642'))
       AND (override_startdate IS NULL OR lc.change_datetime >= override_startdate)
     ORDER BY Baby_FullName, l.list_order, lc.change_datetime;

    SELECT (SELECT COUNT(*) FROM Letter_Copy lc
             WHERE lc.inQueue = 'Y' AND lc.printed_on IS NULL AND lc.facility_id <> facility_id
               AND (lc.baby_id = baby_id
                    OR (baby_id IS NULL AND lc.baby_id IN (SELECT k.party_id FROM vwPartyInFacilityOrGroup k WHERE k.g_or_f_id = facility_id)))) AS other_facility_letters,
           IFNULL(override_startdate, (SELECT MAX(lb.printed_on) FROM Letter_Batch lb WHERE lb.facility_id = facility_id)) AS pulled_date;
END$$

-- procLettersToGenerate: the facility's pending copies (one baby's when given) that have no text yet.
DROP PROCEDURE IF EXISTS procLettersToGenerate$$
CREATE PROCEDURE procLettersToGenerate(IN facility_id CHAR(36), IN baby_id CHAR(36))
BEGIN
    SELECT lc.id, lc.letter_id, lc.baby_id, lc.contact_id
      FROM Letter_Copy lc
      JOIN Letter l ON l.id = lc.letter_id
     WHERE lc.facility_id = facility_id AND (baby_id IS NULL OR lc.baby_id = baby_id)
       AND lc.inQueue = 'Y' AND lc.printed_on IS NULL
       AND NOT EXISTS (SELECT 1 FROM Letter_Copy_File f WHERE f.id = lc.id)
     ORDER BY lc.baby_id, l.list_order, lc.change_datetime;
END$$

-- procPendingLetterStateChange: 'Y' marks the copy printed, 'N' never to be printed; either way it
-- leaves the queue.
DROP PROCEDURE IF EXISTS procPendingLetterStateChange$$
CREATE PROCEDURE procPendingLetterStateChange(IN Letter_Copy_id CHAR(36), IN is_printed VARCHAR(1))
BEGIN
    UPDATE Letter_Copy lc
       SET lc.printed_on = IF(is_printed = 'Y', NOW(), lc.printed_on), lc.inQueue = 'N', lc.change_datetime = NOW()
     WHERE lc.id = Letter_Copy_id;
END$$

-- procLetterBatchCreate: records that the facility's letters were pulled and printed.
DROP PROCEDURE IF EXISTS procLetterBatchCreate$$
CREATE PROCEDURE procLetterBatchCreate(IN printed_on DATETIME, IN change_user_id VARCHAR(50), IN facility_id CHAR(36))
BEGIN
    INSERT INTO Letter_Batch (id, facility_id, printed_on, change_datetime, change_user_id)
    VALUES (master.newid(), facility_id, IFNULL(printed_on, NOW()), NOW(), change_user_id);
END$$

-- procLetterHistory: the copies out of the queue (printed or never to print) of a facility
-- (party_type 'F') or a baby, printed (else generated, else changed) within the dates.
DROP PROCEDURE IF EXISTS procLetterHistory$$
CREATE PROCEDURE procLetterHistory(IN party_type VARCHAR(1), IN party_id CHAR(36), IN start_date DATETIME, IN end_date DATETIME)
BEGIN
    SELECT lc.id AS Letter_Copy_id, lc.letter_id AS Letter_Copy_letter_id, lc.baby_id AS Letter_Copy_baby_id,
           lc.contact_id AS Letter_Copy_contact_id,
           CONCAT(IFNULL(b.last_name, ''), ', ', IFNULL(b.first_name, '')) AS Baby_FullName,
           l.title AS Letter_Title, funcPartyFullName(lc.contact_id) AS Contact_FullName,
           lc.generated_on AS Letter_Copy_Generated_On, lc.printed_on AS Letter_Copy_Printed_on,
           lc.archive_file AS Letter_Copy_archive_file, fa.party_name AS generated_at_facility,
           CASE f.data_format WHEN 1 THEN 'RTF' WHEN 2 THEN 'DOCX' ELSE 'NO TEXT' END AS data_format,
           IFNULL(b.deceased, 'N') AS deceased, IF(f.id IS NULL, 'N', 'Y') AS archive_exists
      FROM Letter_Copy lc
      JOIN Baby b ON b.id = lc.baby_id
      JOIN Letter l ON l.id = lc.letter_id
      LEFT JOIN Party fa ON fa.id = lc.facility_id
      LEFT JOIN Letter_Copy_File f ON f.id = lc.id
     WHERE IFNULL(lc.inQueue, 'N') = 'N'
       AND IF(party_type = 'F', lc.facility_id = party_id, lc.baby_id = party_id)
       AND IFNULL(lc.printed_on, IFNULL(lc.generated_on, lc.change_datetime)) BETWEEN IFNULL(start_date, '1000-01-01') AND IFNULL(end_date, '9999-12-31')
     ORDER BY IFNULL(lc.printed_on, IFNULL(lc.generated_on, lc.change_datetime)) DESC;
END$$

-- procLetterRecipients: the baby's contacts who can receive the letter: those in the letter's
-- recipient role or in a role the state names for the letter.
DROP PROCEDURE IF EXISTS procLetterRecipients$$
CREATE PROCEDURE procLetterRecipients(IN baby_id CHAR(36), IN letter_id CHAR(36), IN state_code CHAR(36))
BEGIN
    SELECT DISTINCT pa.id AS PersonID, funcPartyFullName(pa.id) AS party_name, pe.first_name, pe.last_name,
           IFNULL(pe.deceased, 'N') AS deceased, cr.contact_role_type
      FROM Contact_Role cr
      JOIN Party pa ON pa.id = cr.contact_id
      LEFT JOIN Person pe ON pe.id = pa.id
      JOIN Letter l ON l.id = letter_id
     WHERE cr.for_party_id = baby_id AND (cr.role_end IS NULL OR cr.role_end > NOW())
       AND (cr.contact_role_type = l.recipient_role
            OR EXISTS (SELECT 1 FROM Letter_Is_For_State_And_Baby_Role r
                        WHERE r.letter_id = letter_id AND r.state_code = state_code AND r.baby_role_code = cr.contact_role_type));
END$$

-- ---------------------------------------------------------------------------------------------
-- The letter data (LetterGenerator.GenerateLettersForBaby)
-- ---------------------------------------------------------------------------------------------

-- procGetLetterData: for one baby and a comma-separated list of letters, the result sets
-- LetterGenerator indexes by number:
--  0 per listed letter (in list order) its template and recipient; 1 the templates' merge field
--  positions; 2 the baby; 3 the facility (signature); 4 risk indicators; 5 hearing disposition;
--  6 recommended action; 7 EI program; 8 the primary contact (PC_) and primary care provider
--  (PCP_); 9 per listed letter its recipient role; 10 test result texts per language.
-- The template is the facility's own (or its group's) before the default, in the recipient's
-- language before English, in the format of rtf_mode ('Y': RTF, 1; else Word, 2).
DROP PROCEDURE IF EXISTS procGetLetterData$$
CREATE PROCEDURE procGetLetterData(IN baby_id CHAR(36), IN facility_id CHAR(36), IN letter_ids VARCHAR(4000),
    IN milestone_1_age INT, IN milestone_2_age INT, IN milestone_3_age INT, IN rtf_mode CHAR(1))
BEGIN
    DECLARE v_rest VARCHAR(4000) DEFAULT IFNULL(letter_ids, '');
    DECLARE v_pos INT DEFAULT 0;
    DECLARE v_format VARCHAR(10) DEFAULT IF(rtf_mode = 'Y', '1', '2');
    DECLARE v_english CHAR(36) DEFAULT 'CCCCBBBB-FA1C-4398-9230-045D3CE59600';
    DECLARE v_pc CHAR(36);
    DECLARE v_pcp CHAR(36);
    DECLARE v_birth DATETIME;

    DROP TEMPORARY TABLE IF EXISTS tmp_letter_list;
    CREATE TEMPORARY TABLE tmp_letter_list (pos INT, letter_id CHAR(36), contact_id CHAR(36), lang CHAR(36), template_id CHAR(36));
    WHILE v_rest <> '' DO
        SET v_pos = v_pos + 1;
        INSERT INTO tmp_letter_list (pos, letter_id) VALUES (v_pos, UPPER(TRIM(SUBSTRING_INDEX(v_rest, ',', 1))));
        SET v_rest = IF(LOCATE(',', v_rest) > 0, SUBSTRING(v_rest, LOCATE(',', v_rest) + 1), '');
    END WHILE;
    UPDATE tmp_letter_list t SET t.contact_id = funcLetterRecipient(baby_id, t.letter_id);
    UPDATE tmp_letter_list t
       SET t.lang = IFNULL((SELECT pe.preferred_language_code FROM Person pe WHERE pe.id = t.contact_id), v_english);
    UPDATE tmp_letter_list t
       SET t.template_id = (SELECT c.id FROM Letter_Template_Custom c
                             WHERE c.letter_id = t.letter_id AND c.data_format = v_format
                               AND (c.language_code = t.lang OR c.language_code = v_english)
                               AND (c.for_facility_id IS NULL OR c.for_facility_id = facility_id
                                    OR c.for_facility_id IN (SELECT g.group_id FROM Facility_In_Group g WHERE g.facility_id = facility_id))
                             ORDER BY (c.language_code = t.lang) DESC, (c.for_facility_id IS NULL) ASC,
                                      IFNULL(c.for_facility_id = facility_id, 0) DESC, c.change_datetime DESC
                             LIMIT 1);
    DELETE t FROM tmp_letter_list t WHERE t.template_id IS NULL;

    -- 0 templates
    SELECT c.id, t.letter_id, t.contact_id, t.lang AS preferred_lang_code, c.letter_template_file, c.data_format
      FROM tmp_letter_list t JOIN Letter_Template_Custom c ON c.id = t.template_id
     ORDER BY t.pos;

    -- 1 merge field positions
    SELECT m.template_id, m.merge_field_id, m.merge_field_position, f.merge_field AS query_label, f.belongs_to_group
      FROM Merge_Fields_for_Letter_Templates_Custom m
      JOIN Letter_Merge_Fields f ON f.id = m.merge_field_id
     WHERE m.template_id IN (SELECT t.template_id FROM tmp_letter_list t)
     ORDER BY m.template_id, m.merge_field_position;

    SELECT cr.contact_id INTO v_pc FROM Contact_Role cr
     WHERE cr.for_party_id = baby_id AND cr.contact_role_type = 'CAAABBBB-FA1C-4398-9230-045D3CE59657'
       AND (cr.role_end IS NULL OR cr.role_end > NOW())
     ORDER BY cr.role_start DESC, cr.change_datetime DESC LIMIT 1;
    SELECT cr.contact_id INTO v_pcp FROM Contact_Role cr
     WHERE cr.for_party_id = baby_id AND cr.contact_role_type = 'CAAABBBB-FA1C-4398-9230-045D3CE59645'
       AND (cr.role_end IS NULL OR cr.role_end > NOW())
     ORDER BY cr.role_start DESC, cr.change_datetime DESC LIMIT 1;
    SELECT b.birth_datetime INTO v_birth FROM Baby b WHERE b.id = baby_id;

    -- 2 the baby (the Word merge source: the recipient, signature, header and EI columns are
    -- filled by LetterGenerator)
    SELECT CONCAT_WS(' ', b.first_name, b.last_name) AS Baby_Name, b.first_name AS Baby_First_Name,
           b.last_name AS Baby_Last_Name, DATE_FORMAT(b.birth_datetime, '%c/%e/%Y') AS Birth_Datetime,
           (SELECT m.IDNumber FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m
             WHERE m.person_id = b.id ORDER BY (m.facility_id = facility_id) DESC, m.date_assigned DESC LIMIT 1) AS Medical_Id,
           (SELECT fa.party_name FROM Party fa WHERE fa.id = b.birthing_facility_id) AS Birth_Hospital,
           b.gender AS Gender,
           funcPartyFullName(v_pc) AS Parent_Name,
           (SELECT IFNULL(NULLIF(TRIM(CONCAT_WS(' ', IFNULL(pe.honorific, 'Dr.'), pe.first_name, pe.last_name)), 'Dr.'), pe.organization)
              FROM Person pe WHERE pe.id = v_pcp) AS Physician_Name,
           DATE_FORMAT(DATE_ADD(v_birth, INTERVAL milestone_1_age MONTH), '%c/%e/%Y') AS Milestone_1_Date,
           DATE_FORMAT(DATE_ADD(v_birth, INTERVAL milestone_2_age MONTH), '%c/%e/%Y') AS Milestone_2_Date,
           DATE_FORMAT(DATE_ADD(v_birth, INTERVAL milestone_3_age MONTH), '%c/%e/%Y') AS Milestone_3_Date,
           (SELECT CONCAT(IFNULL(tr.alt_code, ''), '|', tr.code, '|', '') FROM Most_Conclusive_Result r
              JOIN Test t ON t.ID = r.test_id JOIN Test_Result tr ON tr.code = t.result
             WHERE r.baby_id = b.id AND r.for_ear = 'L' AND r.date_obsoleted IS NULL
               AND r.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643' LIMIT 1) AS Left_Ear_Inpatient_Results,
           (SELECT CONCAT(IFNULL(tr.alt_code, ''), '|', tr.code, '|', '') FROM Most_Conclusive_Result r
              JOIN Test t ON t.ID = r.test_id JOIN Test_Result tr ON tr.code = t.result
             WHERE r.baby_id = b.id AND r.for_ear = 'R' AND r.date_obsoleted IS NULL
               AND r.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643' LIMIT 1) AS Right_Ear_Inpatient_Results,
           (SELECT CONCAT(IFNULL(tr.alt_code, ''), '|', tr.code, '|', '') FROM Most_Conclusive_Result r
              JOIN Test t ON t.ID = r.test_id JOIN Test_Result tr ON tr.code = t.result
             WHERE r.baby_id = b.id AND r.for_ear = 'L' AND r.date_obsoleted IS NULL
               AND r.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59652' LIMIT 1) AS Left_Ear_Outpatient_Results,
           (SELECT CONCAT(IFNULL(tr.alt_code, ''), '|', tr.code, '|', '') FROM Most_Conclusive_Result r
              JOIN Test t ON t.ID = r.test_id JOIN Test_Result tr ON tr.code = t.result
             WHERE r.baby_id = b.id AND r.for_ear = 'R' AND r.date_obsoleted IS NULL
               AND r.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59652' LIMIT 1) AS Right_Ear_Outpatient_Results,
           CAST(NULL AS CHAR(4000)) AS Recipient_Address, CAST(NULL AS CHAR(4000)) AS Contact_Address,
           CAST(NULL AS CHAR(4000)) AS Disposition_Grid, CAST(NULL AS CHAR(4000)) AS Risk_Indicators,
           CAST(NULL AS CHAR(255)) AS Hospital_Coordinator, CAST(NULL AS CHAR(1000)) AS Hospital_Address,
           CAST(NULL AS CHAR(255)) AS Hospital_Phone, CAST(NULL AS CHAR(255)) AS Hospital_Coordinator2,
           CAST(NULL AS CHAR(1000)) AS Hospital_Address2, CAST(NULL AS CHAR(255)) AS Hospital_Phone2,
           CAST(NULL AS CHAR(64)) AS PC_line_1, CAST(NULL AS CHAR(64)) AS PC_line_2, CAST(NULL AS CHAR(64)) AS PC_line_3,
           CAST(NULL AS CHAR(32)) AS PC_city, CAST(NULL AS CHAR(10)) AS PC_state, CAST(NULL AS CHAR(10)) AS PC_zip,
           CAST(NULL AS CHAR(32)) AS PC_ph_number, CAST(NULL AS CHAR(50)) AS PC_last_name, CAST(NULL AS CHAR(50)) AS PC_first_name,
           CAST(NULL AS CHAR(64)) AS PCP_line_1, CAST(NULL AS CHAR(64)) AS PCP_line_2, CAST(NULL AS CHAR(64)) AS PCP_line_3,
           CAST(NULL AS CHAR(32)) AS PCP_city, CAST(NULL AS CHAR(10)) AS PCP_state, CAST(NULL AS CHAR(10)) AS PCP_zip,
           CAST(NULL AS CHAR(32)) AS PCP_ph_number, CAST(NULL AS CHAR(50)) AS PCP_last_name, CAST(NULL AS CHAR(50)) AS PCP_first_name,
           CAST(NULL AS CHAR(255)) AS PCP_organization, CAST(NULL AS CHAR(10)) AS PCP_honorific,
           CAST(NULL AS CHAR(255)) AS EI_Program_Name, CAST(NULL AS CHAR(1000)) AS EI_Program_Address,
           CAST(NULL AS CHAR(20)) AS First_IFSP_Date, CAST(NULL AS CHAR(20)) AS Most_Recent_IFSP_Date
      FROM Baby b WHERE b.id = baby_id;

    -- 3 the facility
    SELECT fa.party_name AS Hospital_Name, DATE_FORMAT(NOW(), '%M %e, %Y') AS Letter_Date,
           CAST(NULL AS CHAR(255)) AS Hospital_Coordinator, CAST(NULL AS CHAR(1000)) AS Hospital_Address,
           CAST(NULL AS CHAR(255)) AS Hospital_Phone
      FROM (SELECT 1 AS one) x LEFT JOIN Party fa ON fa.id = facility_id;

    -- 4 risk indicators
    SELECT GROUP_CONCAT(ri.label ORDER BY ri.list_order SEPARATOR ', ') AS Risk_Indicators
      FROM Risk_Indicators s
      JOIN Risk_Indicator_Result rr ON rr.indicators_id = s.id AND rr.result = 'Y'
      JOIN Risk_Indicator ri ON ri.id = rr.indicator_id
     WHERE s.baby_id = baby_id
    HAVING COUNT(*) > 0;

    -- 5 hearing disposition
    SELECT h.ear AS Ear, dt.description AS Disposition, dl.description AS Degree_Of_Loss
      FROM Hearing_Disposition h
      LEFT JOIN Disposition_Type dt ON dt.code = h.disposition_type
      LEFT JOIN Degree_Of_Loss dl ON dl.code = h.degree_of_loss
     WHERE h.baby_id = baby_id
     ORDER BY h.ear;

    -- 6 recommended action
    SELECT IFNULL(a.action_description, at.description) AS Recommended_Action,
           CONCAT_WS('/', a.target_mo, a.target_dy, a.target_yr) AS Target_Date
      FROM Recommended_Action a LEFT JOIN Action_Type at ON at.code = a.type
     WHERE a.baby_id = baby_id
     ORDER BY a.date_recommended DESC;

    -- 7 EI program (the latest enrollment)
    SELECT p.party_name AS EI_Program_Name,
           CONCAT_WS(', ', a.line_1, a.line_2, a.line_3, a.city, CONCAT_WS(' ', a.state, a.zip)) AS EI_Program_Address,
           DATE_FORMAT(e.date_enrolled, '%c/%e/%Y') AS First_IFSP_Date, DATE_FORMAT(e.status_date, '%c/%e/%Y') AS Most_Recent_IFSP_Date,
           a.line_1 AS EI_line_1, a.line_2 AS EI_line_2, a.line_3 AS EI_line_3, a.city AS EI_city, a.state AS EI_state, a.zip AS EI_zip
      FROM Enrollment e
      JOIN Party p ON p.id = e.with_party_id
      LEFT JOIN Address a ON a.id = (SELECT a2.id FROM Address a2 WHERE a2.party_id = p.id ORDER BY a2.change_datetime DESC LIMIT 1)
     WHERE e.baby_id = baby_id
     ORDER BY e.date_enrolled DESC LIMIT 1;

    -- 8 primary contact and primary care provider
    SELECT pa.line_1 AS PC_line_1, pa.line_2 AS PC_line_2, pa.line_3 AS PC_line_3, pa.city AS PC_city, pa.state AS PC_state,
           pa.zip AS PC_zip, (SELECT ph.ph_number FROM Phone_Number ph WHERE ph.party_id = v_pc ORDER BY ph.change_datetime DESC LIMIT 1) AS PC_ph_number,
           pc.last_name AS PC_last_name, pc.first_name AS PC_first_name,
           da.line_1 AS PCP_line_1, da.line_2 AS PCP_line_2, da.line_3 AS PCP_line_3, da.city AS PCP_city, da.state AS PCP_state,
           da.zip AS PCP_zip, (SELECT ph.ph_number FROM Phone_Number ph WHERE ph.party_id = v_pcp ORDER BY ph.change_datetime DESC LIMIT 1) AS PCP_ph_number,
           pcp.last_name AS PCP_last_name, pcp.first_name AS PCP_first_name,
           IFNULL(pcp.organization, (SELECT p2.party_name FROM Party p2 WHERE p2.id = v_pcp AND IFNULL(p2.is_person, 'N') <> 'Y')) AS PCP_organization,
           pcp.honorific AS PCP_honorific
      FROM (SELECT 1 AS one) x
      LEFT JOIN Person pc ON pc.id = v_pc
      LEFT JOIN Address pa ON pa.id = (SELECT a2.id FROM Address a2 WHERE a2.party_id = v_pc ORDER BY a2.change_datetime DESC LIMIT 1)
      LEFT JOIN Person pcp ON pcp.id = v_pcp
      LEFT JOIN Address da ON da.id = (SELECT a2.id FROM Address a2 WHERE a2.party_id = v_pcp ORDER BY a2.change_datetime DESC LIMIT 1)
     WHERE v_pc IS NOT NULL OR v_pcp IS NOT NULL;

    -- 9 recipient roles
    SELECT t.letter_id, l.recipient_role AS contact_role_type
      FROM tmp_letter_list t JOIN Letter l ON l.id = t.letter_id
     ORDER BY t.pos;

    -- 10 test result texts (English; the RTF text escapes RTF's special characters)
    SELECT tr.code AS TestResultCode, CAST(v_english AS CHAR(36)) AS WorldLanguageCode, tr.description AS TranslatedDescription,
           REPLACE(REPLACE(REPLACE(tr.description, '\\', '\\\\'), '{', '\\{'), '}', '\\}') AS TranslatedDescriptionRTF
      FROM Test_Result tr;

    DROP TEMPORARY TABLE IF EXISTS tmp_letter_list;
END$$

-- ---------------------------------------------------------------------------------------------
-- Letters a facility uses and the letters of a state (DacLetterIsForStateAndBabyRole)
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procLetterIsForStateAndBabyRoleList$$
CREATE PROCEDURE procLetterIsForStateAndBabyRoleList(IN facility_id CHAR(36), IN state_code CHAR(36))
BEGIN
    SELECT r.letter_id, r.state_code, r.baby_role_code, r.change_datetime, r.change_user_id, r.use_criteria,
           l.title, l.description
      FROM Letter_Is_For_State_And_Baby_Role r
      JOIN Letter l ON l.id = r.letter_id AND l.date_obsoleted IS NULL
      JOIN Letter_Usage u ON u.letter_id = r.letter_id AND u.facility_id = facility_id
     WHERE r.state_code = state_code OR state_code = '00000000-0000-0000-0000-000000000000'
     ORDER BY l.list_order;
END$$

DROP PROCEDURE IF EXISTS procLetterSelect$$
CREATE PROCEDURE procLetterSelect()
BEGIN
    SELECT l.id, l.title, l.description, l.use_criteria, l.change_datetime, l.change_user_id, l.alt_code, l.date_obsoleted,
           l.letter_type, l.recipient_role, l.list_order
      FROM Letter l
     ORDER BY l.list_order;
    SELECT u.letter_id, u.facility_id, u.change_datetime, u.change_user_id FROM Letter_Usage u;
END$$

DROP PROCEDURE IF EXISTS procFacilityLettersSelect$$
CREATE PROCEDURE procFacilityLettersSelect(IN facility_id CHAR(36))
BEGIN
    SELECT u.letter_id, u.facility_id, u.change_datetime, u.change_user_id, l.title
      FROM Letter_Usage u JOIN Letter l ON l.id = u.letter_id
     WHERE u.facility_id = facility_id
     ORDER BY l.list_order;
END$$

DROP PROCEDURE IF EXISTS procLetterOwnedCreate$$
CREATE PROCEDURE procLetterOwnedCreate(IN letter_id CHAR(36), IN facility_id CHAR(36), IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO Letter_Usage (letter_id, facility_id, change_datetime, change_user_id)
    VALUES (letter_id, facility_id, IFNULL(change_datetime, NOW()), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procLetterOwnedRemove$$
CREATE PROCEDURE procLetterOwnedRemove(IN Original_facility_id CHAR(36), IN Original_letter_id CHAR(36))
BEGIN
    DELETE u FROM Letter_Usage u WHERE u.facility_id = Original_facility_id AND u.letter_id = Original_letter_id;
END$$

-- ---------------------------------------------------------------------------------------------
-- Templates and merge fields (LetterGenerator's letter composer; DacMergeFieldsForLetterTemplates)
-- ---------------------------------------------------------------------------------------------

-- procLetterTypeSelect: the letters the facility uses, whose templates can be made its own.
DROP PROCEDURE IF EXISTS procLetterTypeSelect$$
CREATE PROCEDURE procLetterTypeSelect(IN facility_id CHAR(36))
BEGIN
    SELECT l.id, l.title, l.description, l.letter_type, l.recipient_role
      FROM Letter l JOIN Letter_Usage u ON u.letter_id = l.id AND u.facility_id = facility_id
     WHERE l.date_obsoleted IS NULL
     ORDER BY l.list_order;
END$$

-- procLetterTemplateSelect: five result sets, the candidates in priority order: 0 the facility's
-- own in the language, 1 the default in the language, 2 the facility's own in English, 3 the
-- default in English; 4 a row when the letter goes to a physician (English only).
DROP PROCEDURE IF EXISTS procLetterTemplateSelect$$
CREATE PROCEDURE procLetterTemplateSelect(IN letter_id CHAR(36), IN language_code CHAR(36), IN for_facility_id CHAR(36), IN data_format TINYINT)
BEGIN
    SELECT c.id, c.letter_id, c.language_code, c.letter_template_file, c.for_facility_id, c.data_format, c.change_datetime, c.change_user_id
      FROM Letter_Template_Custom c
     WHERE c.letter_id = letter_id AND c.data_format = data_format AND c.language_code = language_code AND c.for_facility_id = for_facility_id
     ORDER BY c.change_datetime DESC LIMIT 1;
    SELECT c.id, c.letter_id, c.language_code, c.letter_template_file, c.for_facility_id, c.data_format, c.change_datetime, c.change_user_id
      FROM Letter_Template_Custom c
     WHERE c.letter_id = letter_id AND c.data_format = data_format AND c.language_code = language_code AND c.for_facility_id IS NULL
     ORDER BY c.change_datetime DESC LIMIT 1;
    SELECT c.id, c.letter_id, c.language_code, c.letter_template_file, c.for_facility_id, c.data_format, c.change_datetime, c.change_user_id
      FROM Letter_Template_Custom c
     WHERE c.letter_id = letter_id AND c.data_format = data_format AND c.language_code = 'CCCCBBBB-FA1C-4398-9230-045D3CE59600'
       AND c.for_facility_id = for_facility_id
     ORDER BY c.change_datetime DESC LIMIT 1;
    SELECT c.id, c.letter_id, c.language_code, c.letter_template_file, c.for_facility_id, c.data_format, c.change_datetime, c.change_user_id
      FROM Letter_Template_Custom c
     WHERE c.letter_id = letter_id AND c.data_format = data_format AND c.language_code = 'CCCCBBBB-FA1C-4398-9230-045D3CE59600'
       AND c.for_facility_id IS NULL
     ORDER BY c.change_datetime DESC LIMIT 1;
    SELECT l.id FROM Letter l WHERE l.id = letter_id AND l.recipient_role = 'CAAABBBB-FA1C-4398-9230-045D3CE59645';
END$$

-- procLetterTemplateInsertUpdate: stores the facility's template of the letter in the language and
-- format, replacing the one it has (whose id then comes back in template_id).
DROP PROCEDURE IF EXISTS procLetterTemplateInsertUpdate$$
CREATE PROCEDURE procLetterTemplateInsertUpdate(INOUT template_id CHAR(36), IN letter_id CHAR(36), IN language_code CHAR(36),
    IN for_facility_id CHAR(36), IN letter_template LONGBLOB, IN user_id VARCHAR(50), IN data_format TINYINT)
BEGIN
    DECLARE v_existing CHAR(36);
    SELECT c.id INTO v_existing FROM Letter_Template_Custom c
     WHERE c.letter_id = letter_id AND c.language_code = language_code AND c.for_facility_id <=> for_facility_id
       AND c.data_format = data_format
     ORDER BY c.change_datetime DESC LIMIT 1;
    IF v_existing IS NOT NULL THEN
        SET template_id = v_existing;
        UPDATE Letter_Template_Custom c
           SET c.letter_template_file = letter_template, c.change_datetime = NOW(), c.change_user_id = user_id
         WHERE c.id = v_existing;
    ELSE
        INSERT INTO Letter_Template_Custom (id, letter_id, language_code, letter_template_file, for_facility_id, data_format, change_datetime, change_user_id)
        VALUES (template_id, letter_id, language_code, letter_template, for_facility_id, data_format, NOW(), user_id);
    END IF;
END$$

DROP PROCEDURE IF EXISTS procLetterTemplateDelete$$
CREATE PROCEDURE procLetterTemplateDelete(IN template_id CHAR(36), IN data_format TINYINT)
BEGIN
    DELETE m FROM Merge_Fields_for_Letter_Templates_Custom m
     WHERE m.template_id = template_id
       AND EXISTS (SELECT 1 FROM Letter_Template_Custom c WHERE c.id = template_id AND c.data_format = data_format);
    DELETE c FROM Letter_Template_Custom c WHERE c.id = template_id AND c.data_format = data_format;
END$$

-- procGetLetterMergeFields: the merge fields the composer offers.
DROP PROCEDURE IF EXISTS procGetLetterMergeFields$$
CREATE PROCEDURE procGetLetterMergeFields()
BEGIN
    SELECT f.id, f.merge_field, f.merge_field_desc, f.belongs_to_group
      FROM Letter_Merge_Fields f
     ORDER BY f.belongs_to_group, f.merge_field_desc;
END$$

DROP PROCEDURE IF EXISTS procLetterMergeFieldsSelect$$
CREATE PROCEDURE procLetterMergeFieldsSelect()
BEGIN
    SELECT f.id, f.merge_field, f.merge_field_desc, f.belongs_to_group FROM Letter_Merge_Fields f;
END$$

DROP PROCEDURE IF EXISTS procMergeFieldsForLetterTemplatesSelect$$
CREATE PROCEDURE procMergeFieldsForLetterTemplatesSelect()
BEGIN
    SELECT m.id, m.template_id, m.merge_field_id, m.merge_field_position FROM Merge_Fields_for_Letter_Templates_Custom m;
END$$

DROP PROCEDURE IF EXISTS procMergeFieldsForLetterTemplatesInsert$$
CREATE PROCEDURE procMergeFieldsForLetterTemplatesInsert(IN id CHAR(36), IN template_id CHAR(36), IN merge_field_id CHAR(36), IN merge_field_position INT)
BEGIN
    INSERT INTO Merge_Fields_for_Letter_Templates_Custom (id, template_id, merge_field_id, merge_field_position)
    VALUES (id, template_id, merge_field_id, merge_field_position);
END$$

DROP PROCEDURE IF EXISTS procMergeFieldsForLetterTemplatesUpdate$$
CREATE PROCEDURE procMergeFieldsForLetterTemplatesUpdate(IN id CHAR(36), IN template_id CHAR(36), IN merge_field_id CHAR(36),
    IN merge_field_position INT, IN Original_id CHAR(36), IN Original_merge_field_id CHAR(36), IN Original_merge_field_position INT,
    IN Original_template_id CHAR(36))
BEGIN
    UPDATE Merge_Fields_for_Letter_Templates_Custom m
       SET m.id = id, m.template_id = template_id, m.merge_field_id = merge_field_id, m.merge_field_position = merge_field_position
     WHERE m.id = Original_id AND m.merge_field_id <=> Original_merge_field_id
       AND m.merge_field_position <=> Original_merge_field_position AND m.template_id <=> Original_template_id;
END$$

DROP PROCEDURE IF EXISTS procMergeFieldsForLetterTemplatesDelete$$
CREATE PROCEDURE procMergeFieldsForLetterTemplatesDelete(IN Original_id CHAR(36), IN Original_merge_field_id CHAR(36),
    IN Original_merge_field_position INT, IN Original_template_id CHAR(36))
BEGIN
    DELETE m FROM Merge_Fields_for_Letter_Templates_Custom m
     WHERE m.id = Original_id AND m.merge_field_id <=> Original_merge_field_id
       AND m.merge_field_position <=> Original_merge_field_position AND m.template_id <=> Original_template_id;
END$$

-- ---------------------------------------------------------------------------------------------
-- Default templates: each letter a state requests gets one plain English RTF template. The text
-- below marks each merge field as [[merge_field]]; tmpSeedLetterTemplate stores the text without
-- the marks and each mark's position, as LetterGenerator.ExtractMergeFields does.
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS tmpSeedLetterTemplate$$
CREATE PROCEDURE tmpSeedLetterTemplate(IN p_template_id CHAR(36), IN p_letter_id CHAR(36), IN p_text LONGTEXT)
BEGIN
    DECLARE v_text LONGTEXT DEFAULT p_text;
    DECLARE v_start INT;
    DECLARE v_end INT;
    DECLARE v_label VARCHAR(255);
    IF NOT EXISTS (SELECT 1 FROM Letter_Template_Custom c WHERE c.id = p_template_id) THEN
        SET v_start = LOCATE('[[', v_text);
        WHILE v_start > 0 DO
            SET v_end = LOCATE(']]', v_text, v_start);
            SET v_label = SUBSTRING(v_text, v_start + 2, v_end - v_start - 2);
            INSERT INTO Merge_Fields_for_Letter_Templates_Custom (id, template_id, merge_field_id, merge_field_position)
            SELECT master.newid(), p_template_id, f.id, v_start - 1 FROM Letter_Merge_Fields f WHERE f.merge_field = v_label;
            SET v_text = CONCAT(LEFT(v_text, v_start - 1), SUBSTRING(v_text, v_end + 2));
            SET v_start = LOCATE('[[', v_text);
        END WHILE;
        INSERT INTO Letter_Template_Custom (id, letter_id, language_code, letter_template_file, for_facility_id, data_format, change_datetime, change_user_id)
        VALUES (p_template_id, p_letter_id, 'CCCCBBBB-FA1C-4398-9230-045D3CE59600', v_text, NULL, '1', '2026-01-01 00:00:00', 'admin');
    END IF;
END$$

DELIMITER ;

SET @rtf_head = '{\\rtf1\\ansi\\deff0{\\fonttbl{\\f0 Times New Roman;}}\\f0\\fs24 [[Header]]\\par\\par [[Letter_Date]]\\par\\par ';
SET @rtf_foot = '\\par\\par Sincerely,\\par\\par [[Footer]]\\par [[Hospital_Name]]\\par }';
SET @to_parent = 'Dear [[Parent_Name]],\\par\\par Your baby [[Baby_Name]], born [[Birth_Datetime]] at [[Birth_Hospital]], ';
SET @to_physician = 'Dear [[Physician_Name]],\\par\\par Your patient [[Baby_Name]], born [[Birth_Datetime]] at [[Birth_Hospital]], ';

CALL tmpSeedLetterTemplate('DC1DC296-5689-56BF-8AFF-42B7C2828012', 'CCCCCCCC-FA1C-4398-9230-045D3CE59800',
    CONCAT(@rtf_head, @to_parent, 'passed the newborn hearing screening.', @rtf_foot));
CALL tmpSeedLetterTemplate('08897705-7B1E-5A3A-AD52-568413D0F095', 'CCCCCCCC-FA1C-4398-9230-045D3CE59801',
    CONCAT(@rtf_head, @to_physician, 'passed the newborn hearing screening.', @rtf_foot));
CALL tmpSeedLetterTemplate('01D221CC-805E-5045-93F5-59E456D547D6', 'CCCCCCCC-FA1C-4398-9230-045D3CE59802',
    CONCAT(@rtf_head, @to_parent, 'did not pass the newborn hearing screening and needs a second screening. Please make an appointment soon.', @rtf_foot));
CALL tmpSeedLetterTemplate('B1FF3D7A-562A-540C-A923-9748521EDC68', 'CCCCCCCC-FA1C-4398-9230-045D3CE59803',
    CONCAT(@rtf_head, @to_physician, 'did not pass the newborn hearing screening and needs a second screening.', @rtf_foot));
CALL tmpSeedLetterTemplate('EEADA7D7-771E-5BED-AC2E-27B6A393F27D', 'CCCCCCCC-FA1C-4398-9230-045D3CE59810',
    CONCAT(@rtf_head, @to_parent, 'needs a diagnostic hearing evaluation. Please make an appointment soon.', @rtf_foot));
CALL tmpSeedLetterTemplate('46DA9464-0E89-500E-9DC5-B3F37C77443D', 'CCCCCCCC-FA1C-4398-9230-045D3CE59811',
    CONCAT(@rtf_head, @to_physician, 'needs a diagnostic hearing evaluation.', @rtf_foot));
CALL tmpSeedLetterTemplate('2B510C36-F656-5A9C-96F4-A74A690BEE26', 'CCCCCCCC-FA1C-4398-9230-045D3CE59814',
    CONCAT(@rtf_head, @to_parent, 'has a risk indicator for later hearing loss ([[Risk_Indicators]]) and should have a hearing check by [[Milestone_1_Date]].', @rtf_foot));
CALL tmpSeedLetterTemplate('296BA017-D26B-588D-90A1-17A863031ED5', 'CCCCCCCC-FA1C-4398-9230-045D3CE59815',
    CONCAT(@rtf_head, @to_physician, 'has a risk indicator for later hearing loss ([[Risk_Indicators]]) and should have a hearing check by [[Milestone_1_Date]].', @rtf_foot));
CALL tmpSeedLetterTemplate('C0836A21-3918-5960-933C-E3D1E494C27D', 'CCCCCCCC-FA1C-4398-9230-045D3CE5981C',
    CONCAT(@rtf_head, @to_parent, 'has been referred to early intervention services.', @rtf_foot));
CALL tmpSeedLetterTemplate('89419F45-AC69-5B54-851D-57D51AE66044', 'CCCCCCCC-FA1C-4398-9230-045D3CE5981D',
    CONCAT(@rtf_head, @to_physician, 'has been referred to early intervention services.', @rtf_foot));
CALL tmpSeedLetterTemplate('6BC109C4-26A9-50EE-BF5E-3DAB6C87657F', 'CCCCCCCC-FA1C-4398-9230-045D3CE59820',
    CONCAT(@rtf_head, 'Dear [[EI_Program_Name]],\\par\\par [[Baby_Name]], born [[Birth_Datetime]] at [[Birth_Hospital]], has been referred to your program for early intervention services.', @rtf_foot));

DROP PROCEDURE IF EXISTS tmpSeedLetterTemplate;
