-- Views, functions and procedures of the reports (006 HiTrack4Reports, the 008/007 report launchers).
-- Parameters are named as the callers' SqlParameters without '@'; columns are written with their
-- table alias, since a parameter wins over a column of the same name.
-- The launchers build where-clause fragments over vwBabyFullForFacility (and vwMCRRpt,
-- vwBabyScreenedAtFacilityOrGroup, vwBabyBornAtFacilityOrGroup, the primary contact's PC_* columns);
-- the stand-in hands them over already translated, and procRptSelectBabies runs them with
-- PREPARE/EXECUTE into the temporary table tmpRptBaby (id, sort_order), from which each report
-- procedure returns its result sets in the order its report class renames them.

-- The data-cleaning reports (duplicates) get a tab of their own in the report list.
UPDATE Reports_Config rc SET rc.report_category = 3 WHERE rc.ReportID IN (17, 18, 19) AND rc.report_category = 2;

-- The user-defined report: its parent elements (a procedure each, returning baby_id and the
-- element columns) and the elements (one column each) the report screen offers; an element's
-- parent_classification_code holds its parent element id (UserDefinedReportGenerator matches them).
INSERT IGNORE INTO User_Defined_Report_Parent_Element (id, procedure_name, parent_element_UI_name, requires_selection_rule, list_order) VALUES
  (1, 'procUDRBabyElements', 'Baby', NULL, 1),
  (2, 'procUDRScreeningElements', 'Screening', NULL, 2),
  (3, 'procUDRContactElements', 'Contacts', NULL, 3),
  (4, 'procUDRHearingElements', 'Hearing Status', NULL, 4);
INSERT IGNORE INTO User_Defined_Report_Element (id, parent_element_id, description, select_by_default, parent_classification_code, select_list, list_order) VALUES
  (1, 1, 'Last Name', 'Y', '1', 'b.last_name', 1),
  (2, 1, 'First Name', 'Y', '1', 'b.first_name', 2),
  (3, 1, 'Birth Date', 'Y', '1', 'b.birth_datetime', 3),
  (4, 1, 'Medical ID', 'Y', '1', 'L.baby_IDNumber', 4),
  (5, 1, 'Gender', 'N', '1', 'b.gender', 5),
  (6, 1, 'Birth Facility', 'N', '1', 'L.birth_facility', 6),
  (7, 1, 'Nursery', 'N', '1', 'L.nursery_description', 7),
  (8, 1, 'Tracking Status', 'N', '1', 'L.tracking_status_description', 8),
  (9, 2, 'Inpatient Result', 'Y', '2', 'L.HeadResultIn', 9),
  (10, 2, 'Inpatient Date', 'N', '2', 'L.InDate', 10),
  (11, 2, 'Outpatient Result', 'Y', '2', 'L.HeadResultOut', 11),
  (12, 2, 'Outpatient Date', 'N', '2', 'L.OutDate', 12),
  (13, 3, 'Primary Contact Last Name', 'N', '3', 'c.PC_last_name', 13),
  (14, 3, 'Primary Contact First Name', 'N', '3', 'c.PC_first_name', 14),
  (15, 3, 'Primary Contact Phone', 'N', '3', 'c.PC_ph_number', 15),
  (16, 3, 'Physician', 'N', '3', 'c.Physician_last_name', 16),
  (17, 4, 'Hearing Loss', 'N', '4', 'h.hearing_loss', 17),
  (18, 4, 'Date Confirmed', 'N', '4', 'h.date_confirmed', 18);

-- ---------------------------------------------------------------------------------------------
-- Views
-- ---------------------------------------------------------------------------------------------

-- A party known to a facility is known to that facility and to each group the facility is in.
CREATE OR REPLACE VIEW vwPartyInFacilityOrGroup AS
SELECT k.party_id, k.facility_id AS g_or_f_id FROM Party_Known_To_Facility k
UNION
SELECT k.party_id, g.group_id FROM Party_Known_To_Facility k JOIN Facility_In_Group g ON g.facility_id = k.facility_id;

-- Facilities and facility groups by id, with their names.
CREATE OR REPLACE VIEW vwFacilityNameOrGroupName AS
SELECT f.id, f.party_name, 'F' AS g_or_f FROM Facility f WHERE IFNULL(f.deleted, 'N') <> 'Y'
UNION ALL
SELECT g.id, CAST(g.description AS CHAR(102)), 'G' FROM Facility_Group g WHERE g.date_obsoleted IS NULL;

-- The baby as each facility or group it is known to sees it: the Baby columns, facility_id (the
-- facility or group) and medical_id (its id at that facility, else at the birth facility).
CREATE OR REPLACE VIEW vwBabyFullForFacility AS
SELECT b.*, k.g_or_f_id AS facility_id,
       (SELECT m.IDNumber FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m
         WHERE m.person_id = b.id
         ORDER BY (m.facility_id = k.g_or_f_id) DESC, (m.facility_id <=> b.birthing_facility_id) DESC, m.date_assigned DESC
         LIMIT 1) AS medical_id
  FROM Baby b
  JOIN vwPartyInFacilityOrGroup k ON k.party_id = b.id
 WHERE IFNULL(b.deleted, 'N') <> 'Y';

-- The most conclusive results in use, one row per baby: date, type and result per stage and ear
-- (stage1 inpatient, stage2 outpatient).
CREATE OR REPLACE VIEW vwMCRRpt AS
SELECT mc.baby_id,
       MAX(CASE WHEN mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643' AND LEFT(mc.for_ear, 1) = 'L' THEN t.test_date END) AS stage1_L_TestDate,
       MAX(CASE WHEN mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643' AND LEFT(mc.for_ear, 1) = 'L' THEN tt.description END) AS stage1_L_TestType,
       MAX(CASE WHEN mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643' AND LEFT(mc.for_ear, 1) = 'L' THEN tr.description END) AS stage1_L_TestResult,
       MAX(CASE WHEN mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643' AND LEFT(mc.for_ear, 1) = 'R' THEN t.test_date END) AS stage1_R_TestDate,
       MAX(CASE WHEN mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643' AND LEFT(mc.for_ear, 1) = 'R' THEN tt.description END) AS stage1_R_TestType,
       MAX(CASE WHEN mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643' AND LEFT(mc.for_ear, 1) = 'R' THEN tr.description END) AS stage1_R_TestResult,
       MAX(CASE WHEN mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59652' AND LEFT(mc.for_ear, 1) = 'L' THEN t.test_date END) AS stage2_L_TestDate,
       MAX(CASE WHEN mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59652' AND LEFT(mc.for_ear, 1) = 'L' THEN tt.description END) AS stage2_L_TestType,
       MAX(CASE WHEN mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59652' AND LEFT(mc.for_ear, 1) = 'L' THEN tr.description END) AS stage2_L_TestResult,
       MAX(CASE WHEN mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59652' AND LEFT(mc.for_ear, 1) = 'R' THEN t.test_date END) AS stage2_R_TestDate,
       MAX(CASE WHEN mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59652' AND LEFT(mc.for_ear, 1) = 'R' THEN tt.description END) AS stage2_R_TestType,
       MAX(CASE WHEN mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59652' AND LEFT(mc.for_ear, 1) = 'R' THEN tr.description END) AS stage2_R_TestResult
  FROM Most_Conclusive_Result mc
  JOIN Test t ON t.ID = mc.test_id
  LEFT JOIN Test_Type tt ON tt.code = t.test_type
  LEFT JOIN Test_Result tr ON tr.code = t.result
 WHERE mc.date_obsoleted IS NULL
 GROUP BY mc.baby_id;

-- The facility (and its groups) where the baby's inpatient most conclusive results were tested,
-- with the inpatient and outpatient left-ear MCR dates; facility_id is NULL for a baby with
-- results but no inpatient screening event.
CREATE OR REPLACE VIEW vwBabyScreenedAtFacilityOrGroup AS
SELECT m.baby_id, x.facility_id, m.stage1_L_TestDate AS stage1_l_testdate, m.stage2_L_TestDate AS stage2_l_testdate
  FROM vwMCRRpt m
  LEFT JOIN (SELECT mc.baby_id, e.facility_id
               FROM Most_Conclusive_Result mc JOIN Test t ON t.ID = mc.test_id JOIN Event e ON e.id = t.event_id
              WHERE mc.date_obsoleted IS NULL AND mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643'
             UNION
             SELECT mc.baby_id, g.group_id
               FROM Most_Conclusive_Result mc JOIN Test t ON t.ID = mc.test_id JOIN Event e ON e.id = t.event_id
               JOIN Facility_In_Group g ON g.facility_id = e.facility_id
              WHERE mc.date_obsoleted IS NULL AND mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643') x
    ON x.baby_id = m.baby_id;

-- The birth facility of the baby and each group it is in.
CREATE OR REPLACE VIEW vwBabyBornAtFacilityOrGroup AS
SELECT b.id AS baby_id, b.birthing_facility_id AS facility_id FROM Baby b WHERE b.birthing_facility_id IS NOT NULL
UNION
SELECT b.id, g.group_id FROM Baby b JOIN Facility_In_Group g ON g.facility_id = b.birthing_facility_id;

-- Each most conclusive result in use, readable (003 MostConclusiveResults, the merge preview).
CREATE OR REPLACE VIEW vwBabyMCRs AS
SELECT mc.baby_id AS ID, mc.id AS MCRID, mc.for_stage_code, es.description AS Stage, mc.for_ear AS Ear,
       CONCAT(IFNULL(es.description, ''), ' ', IFNULL(mc.for_ear, '')) AS UsedMethod,
       tt.description AS TestType, tr.description AS TestResult, t.test_date AS TestDate, mc.test_id,
       mc.is_computed, mc.date_determined_on
  FROM Most_Conclusive_Result mc
  LEFT JOIN Test t ON t.ID = mc.test_id
  LEFT JOIN Test_Type tt ON tt.code = t.test_type
  LEFT JOIN Test_Result tr ON tr.code = t.result
  LEFT JOIN EHDI_Stage es ON es.code = mc.for_stage_code
 WHERE mc.date_obsoleted IS NULL;

-- The baby's notes (Property rows of the birth object type).
CREATE OR REPLACE VIEW vwBabyNotes AS
SELECT pr.id, pr.obj_id, pr.property_name, pr.value, pr.date_created, pr.change_datetime
  FROM Property pr
 WHERE pr.obj_type = '12121212-FA1C-4398-9230-045D3CE59602';

-- "Other" risk indicators typed in for a baby (Property rows of the risk indicator result type,
-- kept on the baby or on its risk indicator set).
CREATE OR REPLACE VIEW vwOtherRisks AS
SELECT pr.id, IFNULL(ri.baby_id, pr.obj_id) AS obj_id, pr.property_name, pr.value, pr.date_created
  FROM Property pr
  LEFT JOIN Risk_Indicators ri ON ri.id = pr.obj_id
 WHERE pr.obj_type = '12121212-FA1C-4398-9230-045D3CE59604';

-- People with their full name (screeners, physicians, contacts; 003 PersonInfo's person search).
CREATE OR REPLACE VIEW vwPersonFull AS
SELECT p.*, CONCAT(IFNULL(p.first_name, ''), ' ', IFNULL(p.last_name, '')) AS ScreenerName,
       CONCAT(IFNULL(p.last_name, ''), ', ', IFNULL(p.first_name, '')) AS FullName
  FROM Person p;

-- The baby's tests with their event, readable.
CREATE OR REPLACE VIEW vwTestListForBaby AS
SELECT e.baby_id, t.ID AS test_id, t.event_id, t.test_type, t.result, t.test_date, t.ear, t.screener_id,
       e.stage_code, e.event_type, e.facility_id, e.event_date,
       tt.description AS test_type_desc, tr.description AS test_result_desc, f.party_name AS facility_name
  FROM Test t
  JOIN Event e ON e.id = t.event_id
  LEFT JOIN Test_Type tt ON tt.code = t.test_type
  LEFT JOIN Test_Result tr ON tr.code = t.result
  LEFT JOIN Party f ON f.id = e.facility_id;

-- The baby's current primary contact and primary care provider.
CREATE OR REPLACE VIEW vwRptContactIds AS
SELECT b.id AS baby_id,
       (SELECT cr.contact_id FROM Contact_Role cr
         WHERE cr.for_party_id = b.id AND cr.contact_role_type = 'CAAABBBB-FA1C-4398-9230-045D3CE59657' AND cr.role_end IS NULL
         ORDER BY cr.role_start DESC LIMIT 1) AS PC_id,
       (SELECT cr.contact_id FROM Contact_Role cr
         WHERE cr.for_party_id = b.id AND cr.contact_role_type = 'CAAABBBB-FA1C-4398-9230-045D3CE59645' AND cr.role_end IS NULL
         ORDER BY cr.role_start DESC LIMIT 1) AS Physician_id
  FROM Baby b;

-- A baby with no primary care provider has Physician_id Guid.Empty, the launchers' "[Unspecified]".
CREATE OR REPLACE VIEW vwRptContact AS
SELECT i.baby_id AS contact_baby_id, i.PC_id, p.last_name AS PC_last_name, p.first_name AS PC_first_name,
       (SELECT ph.ph_number FROM Phone_Number ph WHERE ph.party_id = i.PC_id ORDER BY ph.change_datetime DESC LIMIT 1) AS PC_ph_number,
       a.line_1 AS PC_line_1, a.line_2 AS PC_line_2, a.line_3 AS PC_line_3, a.city AS PC_city, a.state AS PC_state,
       a.zip AS PC_zip, wl.description AS PC_language,
       IFNULL(i.Physician_id, '00000000-0000-0000-0000-000000000000') AS Physician_id, d.last_name AS Physician_last_name, d.first_name AS Physician_first_name
  FROM vwRptContactIds i
  LEFT JOIN Person p ON p.id = i.PC_id
  LEFT JOIN World_Language wl ON wl.code = p.preferred_language_code
  LEFT JOIN Address a ON a.id = (SELECT a2.id FROM Address a2 WHERE a2.party_id = i.PC_id ORDER BY a2.change_datetime DESC LIMIT 1)
  LEFT JOIN Person d ON d.id = i.Physician_id;

-- The baby columns the report BabyInfo tables share.
CREATE OR REPLACE VIEW vwRptBabyInfo AS
SELECT b.id, CONCAT(IFNULL(b.last_name, ''), ', ', IFNULL(b.first_name, '')) AS baby_name,
       b.birth_datetime AS birth_date, L.baby_IDNumber AS medical_id, bcd.baby_id AS computed_data_baby_id,
       m.stage1_L_TestDate, m.stage1_L_TestType, m.stage1_L_TestResult,
       m.stage1_R_TestDate, m.stage1_R_TestType, m.stage1_R_TestResult,
       m.stage2_L_TestDate, m.stage2_L_TestType, m.stage2_L_TestResult,
       m.stage2_R_TestDate, m.stage2_R_TestType, m.stage2_R_TestResult,
       L.tracking_status_description AS baby_tracking_status, L.HeadResultIn, L.HeadResultOut, L.InDate, L.OutDate,
       c.contact_baby_id, c.PC_id, c.PC_last_name, c.PC_first_name, c.PC_ph_number, c.PC_line_1, c.PC_line_2,
       c.PC_line_3, c.PC_city, c.PC_state, c.PC_zip, c.PC_language,
       TIMESTAMPDIFF(WEEK, b.birth_datetime, NOW()) AS Age_in_weeks,
       c.Physician_id, c.Physician_last_name, c.Physician_first_name,
       L.birth_facility AS birth_facility_name, L.nursery_description AS nursery, L.birth_facility,
       b.last_name, b.first_name, b.gender, b.birthing_facility_id, b.responsible_facility, b.nursery_level_code
  FROM Baby b
  JOIN vwBabyListRow L ON L.baby_id = b.id
  LEFT JOIN Baby_Computed_Data bcd ON bcd.baby_id = b.id
  LEFT JOIN vwMCRRpt m ON m.baby_id = b.id
  LEFT JOIN vwRptContact c ON c.contact_baby_id = b.id;

-- The hearing status a baby's dispositions show: normal (no loss), else a loss.
CREATE OR REPLACE VIEW vwRptHearingDisposition AS
SELECT hd.*, IF(hd.degree_of_loss = '00DABBBB-FA1C-4398-9230-045D3CE59605'
               OR hd.disposition_type = '0DD0BBBB-FA1C-4398-9230-045D3CE59603', 'N', 'Y') AS is_loss
  FROM Hearing_Disposition hd;

DELIMITER $$

-- ---------------------------------------------------------------------------------------------
-- Functions the where-clause fragments and sort expressions call
-- ---------------------------------------------------------------------------------------------

-- 'Y' when any risk indicator of the baby is marked Yes.
DROP FUNCTION IF EXISTS funcCheckBabyRisk$$
CREATE FUNCTION funcCheckBabyRisk(baby_id CHAR(36)) RETURNS CHAR(1) READS SQL DATA
BEGIN
    RETURN IF(EXISTS (SELECT 1 FROM Risk_Indicators ri JOIN Risk_Indicator_Result rr ON rr.indicators_id = ri.id
                       WHERE ri.baby_id = baby_id AND rr.result = 'Y'), 'Y', 'N');
END$$

-- 'Y' when the given risk indicator of the baby is marked Yes.
DROP FUNCTION IF EXISTS funcCheckBabySpecRisk$$
CREATE FUNCTION funcCheckBabySpecRisk(baby_id CHAR(36), indicator_id CHAR(36)) RETURNS CHAR(1) READS SQL DATA
BEGIN
    RETURN IF(EXISTS (SELECT 1 FROM Risk_Indicators ri JOIN Risk_Indicator_Result rr ON rr.indicators_id = ri.id
                       WHERE ri.baby_id = baby_id AND rr.indicator_id = indicator_id AND rr.result = 'Y'), 'Y', 'N');
END$$

-- A date from split day/month/year parts (a target date). With no year there is none; a missing
-- month or day counts as the first ('N') or the last ('Y') of the year or month.
DROP FUNCTION IF EXISTS funcCheckFullDate$$
CREATE FUNCTION funcCheckFullDate(dy INT, mo INT, yr INT, use_last CHAR(1)) RETURNS DATETIME DETERMINISTIC
BEGIN
    DECLARE d DATE;
    IF yr IS NULL OR yr <= 0 THEN RETURN NULL; END IF;
    IF mo IS NULL OR mo NOT BETWEEN 1 AND 12 THEN
        RETURN IF(use_last = 'Y', MAKEDATE(yr, 1) + INTERVAL 1 YEAR - INTERVAL 1 DAY, MAKEDATE(yr, 1));
    END IF;
    SET d = MAKEDATE(yr, 1) + INTERVAL (mo - 1) MONTH;
    IF dy IS NULL OR dy NOT BETWEEN 1 AND DAY(LAST_DAY(d)) THEN
        RETURN IF(use_last = 'Y', LAST_DAY(d), d);
    END IF;
    RETURN d + INTERVAL (dy - 1) DAY;
END$$

-- The baby's current primary care provider, and his last name.
DROP FUNCTION IF EXISTS funcGetPhysicianID$$
CREATE FUNCTION funcGetPhysicianID(baby_id CHAR(36)) RETURNS CHAR(36) READS SQL DATA
BEGIN
    RETURN (SELECT cr.contact_id FROM Contact_Role cr
             WHERE cr.for_party_id = baby_id AND cr.contact_role_type = 'CAAABBBB-FA1C-4398-9230-045D3CE59645'
               AND cr.role_end IS NULL
             ORDER BY cr.role_start DESC LIMIT 1);
END$$

DROP FUNCTION IF EXISTS funcGetPhysicianLastName$$
CREATE FUNCTION funcGetPhysicianLastName(baby_id CHAR(36)) RETURNS VARCHAR(102) READS SQL DATA
BEGIN
    RETURN (SELECT IFNULL(p.last_name, pa.party_name) FROM Party pa LEFT JOIN Person p ON p.id = pa.id
             WHERE pa.id = funcGetPhysicianID(baby_id));
END$$

-- The screening technology of the baby's tests at a stage: 'OAE', 'ABR', 'OAEABR' or ''.
DROP FUNCTION IF EXISTS funcIsBabyTestOAEABR$$
CREATE FUNCTION funcIsBabyTestOAEABR(baby_id CHAR(36), stage_code CHAR(36)) RETURNS VARCHAR(6) READS SQL DATA
BEGIN
    DECLARE oae, abr INT;
    SELECT SUM(t.test_type IN ('DAF0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE59699')),
           SUM(t.test_type IN ('DAF0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE59604'))
      INTO oae, abr
      FROM Event e JOIN Test t ON t.event_id = e.id
     WHERE e.baby_id = baby_id AND e.stage_code = stage_code;
    RETURN CONCAT(IF(IFNULL(oae, 0) > 0, 'OAE', ''), IF(IFNULL(abr, 0) > 0, 'ABR', ''));
END$$

-- The baby's latest hearing disposition (the head of its disposition history), and its first.
DROP FUNCTION IF EXISTS funcGetDispositionHeadID$$
CREATE FUNCTION funcGetDispositionHeadID(baby_id CHAR(36)) RETURNS CHAR(36) READS SQL DATA
BEGIN
    RETURN (SELECT hd.id FROM Hearing_Disposition hd WHERE hd.baby_id = baby_id
             ORDER BY IFNULL(hd.date_confirmed, hd.date_evaluated) DESC, hd.change_datetime DESC, hd.id LIMIT 1);
END$$

DROP FUNCTION IF EXISTS funcInitialDispositionHeadID$$
CREATE FUNCTION funcInitialDispositionHeadID(baby_id CHAR(36)) RETURNS CHAR(36) READS SQL DATA
BEGIN
    RETURN (SELECT hd.id FROM Hearing_Disposition hd WHERE hd.baby_id = baby_id
             ORDER BY IFNULL(hd.date_confirmed, hd.date_evaluated), hd.change_datetime, hd.id LIMIT 1);
END$$

-- Age in whole months between two dates.
DROP FUNCTION IF EXISTS funcRptAgeMonths$$
CREATE FUNCTION funcRptAgeMonths(from_date DATETIME, to_date DATETIME) RETURNS INT DETERMINISTIC
BEGIN
    RETURN IF(from_date IS NULL OR to_date IS NULL, NULL, TIMESTAMPDIFF(MONTH, from_date, to_date));
END$$

-- ---------------------------------------------------------------------------------------------
-- The babies a report covers
-- ---------------------------------------------------------------------------------------------

-- procRptSelectBabies: runs the launcher's where clause over vwBabyFullForFacility (with the baby's
-- id as baby.id, the MCR, screening site, birth site and primary contact views beside it), limited to the facility or
-- group g_or_f when given, into tmpRptBaby (id, sort_order by sortBy, else the child's name) and its copy tmpRptBaby2.
DROP PROCEDURE IF EXISTS procRptSelectBabies$$
CREATE PROCEDURE procRptSelectBabies(IN whereClause TEXT, IN sortBy VARCHAR(200), IN g_or_f CHAR(36))
BEGIN
    DROP TEMPORARY TABLE IF EXISTS tmpRptAll, tmpRptBaby, tmpRptBaby2;
    SET @ht_g = g_or_f;
    SET @ht_sql = CONCAT(
        'CREATE TEMPORARY TABLE tmpRptAll SELECT vwBabyFullForFacility.id, ROW_NUMBER() OVER (ORDER BY ',
        IF(IFNULL(TRIM(sortBy), '') = '', 'vwBabyFullForFacility.last_name, vwBabyFullForFacility.first_name, ', CONCAT(sortBy, ', ')), 'vwBabyFullForFacility.id) AS rn ',
        'FROM vwBabyFullForFacility JOIN (SELECT id FROM Baby) baby ON baby.id = vwBabyFullForFacility.id ',
        'LEFT JOIN vwMCRRpt ON vwMCRRpt.baby_id = vwBabyFullForFacility.id ',
        'LEFT JOIN vwBabyScreenedAtFacilityOrGroup ON vwBabyScreenedAtFacilityOrGroup.baby_id = vwBabyFullForFacility.id ',
        'LEFT JOIN vwBabyBornAtFacilityOrGroup ON vwBabyBornAtFacilityOrGroup.baby_id = vwBabyFullForFacility.id ',
        'LEFT JOIN vwRptContact ON vwRptContact.contact_baby_id = vwBabyFullForFacility.id ',
        'WHERE (', IF(IFNULL(TRIM(whereClause), '') = '', '1=1', whereClause), ') ',
        'AND (? IS NULL OR vwBabyFullForFacility.facility_id = ?)');
    PREPARE ht_stmt FROM @ht_sql;
    EXECUTE ht_stmt USING @ht_g, @ht_g;
    DEALLOCATE PREPARE ht_stmt;
    CREATE TEMPORARY TABLE tmpRptBaby (PRIMARY KEY (id)) SELECT a.id, MIN(a.rn) AS sort_order FROM tmpRptAll a GROUP BY a.id;
    CREATE TEMPORARY TABLE tmpRptBaby2 (PRIMARY KEY (id)) SELECT t.id, t.sort_order FROM tmpRptBaby t;
    DROP TEMPORARY TABLE tmpRptAll;
END$$

-- procRptKeepBabies: keeps in tmpRptBaby only the babies whose id the given query returns.
DROP PROCEDURE IF EXISTS procRptKeepBabies$$
CREATE PROCEDURE procRptKeepBabies(IN id_query TEXT)
BEGIN
    SET @ht_sql = CONCAT('DELETE FROM tmpRptBaby WHERE id NOT IN (', id_query, ')');
    PREPARE ht_stmt FROM @ht_sql;
    EXECUTE ht_stmt;
    DEALLOCATE PREPARE ht_stmt;
    DELETE FROM tmpRptBaby2 WHERE id NOT IN (SELECT t.id FROM tmpRptBaby t);
END$$

-- procRptStageSummary: (label, count) of the babies per classification of a stage, in list
-- order; with_no_info adds the babies with none of them as 'No Info.'.
DROP PROCEDURE IF EXISTS procRptStageSummary$$
CREATE PROCEDURE procRptStageSummary(IN stage CHAR(36), IN with_no_info CHAR(1))
BEGIN
    SELECT c.label, COUNT(t.id) AS count, c.list_order
      FROM HTClassification c
      JOIN Classification_Is_For_Stage s ON s.classf_code = c.code AND s.stage_code = stage
      LEFT JOIN Baby_Classification bc ON bc.classf_code = c.code
      LEFT JOIN tmpRptBaby t ON t.id = bc.baby_id
     GROUP BY c.code, c.label, c.list_order
    UNION ALL
    SELECT 'No Info.', COUNT(*), 255
      FROM tmpRptBaby2 t2
     WHERE with_no_info = 'Y'
       AND NOT EXISTS (SELECT 1 FROM Baby_Classification bc2 JOIN Classification_Is_For_Stage s2 ON s2.classf_code = bc2.classf_code
                        WHERE bc2.baby_id = t2.id AND s2.stage_code = stage)
    HAVING with_no_info = 'Y'
     ORDER BY list_order;
END$$

-- procRptNurserySummary: (nursery_count, nursery_level_desc) of the babies.
DROP PROCEDURE IF EXISTS procRptNurserySummary$$
CREATE PROCEDURE procRptNurserySummary()
BEGIN
    SELECT COUNT(*) AS nursery_count, IFNULL(nl.description, 'Unknown') AS nursery_level_desc
      FROM tmpRptBaby t JOIN Baby b ON b.id = t.id
      LEFT JOIN Nursery_Level nl ON nl.code = b.nursery_level_code
     GROUP BY nl.description, nl.list_order
     ORDER BY nl.list_order;
END$$

-- procRptScreening: the screening list reports: BabyInfo, DB_Inp_summary, DB_Outp_summary,
-- Nursery_summary. The babies are those the where clause selects and, for a report limited to
-- some classifications, that have one of them.
DROP PROCEDURE IF EXISTS procRptScreening$$
CREATE PROCEDURE procRptScreening(IN InpStage_id CHAR(36), IN OutpStage_id CHAR(36), IN whereClause TEXT,
    IN sortBy VARCHAR(200), IN only_classifications TEXT)
BEGIN
    CALL procRptSelectBabies(whereClause, sortBy, NULL);
    IF only_classifications IS NOT NULL THEN
        CALL procRptKeepBabies(CONCAT('SELECT bc.baby_id FROM Baby_Classification bc WHERE bc.classf_code IN (', only_classifications, ')'));
    END IF;
    SELECT r.id, r.baby_name, r.birth_date, r.medical_id, r.computed_data_baby_id,
           r.stage1_L_TestDate, r.stage1_L_TestType, r.stage1_L_TestResult, r.stage1_R_TestDate, r.stage1_R_TestType, r.stage1_R_TestResult,
           r.stage2_L_TestDate, r.stage2_L_TestType, r.stage2_L_TestResult, r.stage2_R_TestDate, r.stage2_R_TestType, r.stage2_R_TestResult,
           r.baby_tracking_status, r.HeadResultIn, r.HeadResultOut, r.contact_baby_id, r.PC_id, r.PC_last_name, r.PC_first_name,
           r.PC_ph_number, r.PC_line_1, r.PC_line_2, r.PC_line_3, r.PC_city, r.PC_state, r.PC_zip, r.PC_language, r.Age_in_weeks,
           r.Physician_id, r.Physician_last_name, r.Physician_first_name, r.birth_facility_name, r.nursery
      FROM tmpRptBaby t JOIN vwRptBabyInfo r ON r.id = t.id
     ORDER BY t.sort_order;
    CALL procRptStageSummary(InpStage_id, 'N');
    CALL procRptStageSummary(OutpStage_id, 'Y');
    CALL procRptNurserySummary();
END$$

-- ---------------------------------------------------------------------------------------------
-- The list reports the report list offers first
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procInpatientScreeningRpt$$
CREATE PROCEDURE procInpatientScreeningRpt(IN protocol_id CHAR(36), IN InpStage_id CHAR(36), IN OutpStage_id CHAR(36),
    IN whereClause TEXT, IN includeContact CHAR(1), IN sortBy VARCHAR(200))
BEGIN
    CALL procRptScreening(InpStage_id, OutpStage_id, whereClause, sortBy, NULL);
END$$

-- Outpatient screening: the babies with an outpatient classification.
DROP PROCEDURE IF EXISTS procOutpatientScreeningRpt$$
CREATE PROCEDURE procOutpatientScreeningRpt(IN protocol_id CHAR(36), IN InpStage_id CHAR(36), IN OutpStage_id CHAR(36),
    IN whereClause TEXT, IN includeContact CHAR(1), IN sortBy VARCHAR(200))
BEGIN
    CALL procRptScreening(InpStage_id, OutpStage_id, whereClause, sortBy,
        CONCAT('SELECT s.classf_code FROM Classification_Is_For_Stage s WHERE s.stage_code = ''', REPLACE(OutpStage_id, '''', ''), ''''));
END$$

-- Need outpatient screening: the classifications the report list names (inpatient referred,
-- missed, inconclusive, refused, transferred; outpatient inconclusive, scheduled, no information).
DROP PROCEDURE IF EXISTS procNeedOutpatientScreeningRpt$$
CREATE PROCEDURE procNeedOutpatientScreeningRpt(IN protocol_id CHAR(36), IN InpStage_id CHAR(36), IN OutpStage_id CHAR(36),
    IN whereClause TEXT, IN includeContact CHAR(1), IN sortBy VARCHAR(200))
BEGIN
    CALL procRptScreening(InpStage_id, OutpStage_id, whereClause, sortBy,
        '''A1D54BAB-E500-0000-0000-00000000001B'',''A1D54BAB-E500-0000-0000-00000000003A'',''A1D54BAB-E500-0000-0000-00000000003B'',''A1D54BAB-E500-0000-0000-00000000003C'',''A1D54BAB-E500-0000-0000-00000000003D'',''A1D54BAB-E500-0000-0000-000000000063'',''A1D54BAB-E500-0000-0000-000000000067'',''A1D54BAB-E500-0000-0000-000000000069''');
END$$

-- Physician: every baby the clause selects, listed by primary care provider.
DROP PROCEDURE IF EXISTS procPhysicianRpt$$
CREATE PROCEDURE procPhysicianRpt(IN protocol_id CHAR(36), IN InpStage_id CHAR(36), IN OutpStage_id CHAR(36),
    IN whereClause TEXT, IN includeContact CHAR(1), IN sortBy VARCHAR(200))
BEGIN
    CALL procRptScreening(InpStage_id, OutpStage_id, whereClause,
        CONCAT('funcGetPhysicianLastName(vwBabyFullForFacility.id)', IF(IFNULL(TRIM(sortBy), '') = '', ', vwBabyFullForFacility.last_name, vwBabyFullForFacility.first_name', CONCAT(', ', sortBy))), NULL);
END$$

-- The classifications of a stage for the protocol's report status list (code, label).
DROP PROCEDURE IF EXISTS procReportStatusDDL$$
CREATE PROCEDURE procReportStatusDDL(IN protocol_id CHAR(36), IN stage_code CHAR(36))
BEGIN
    SELECT c.code, c.label
      FROM HTClassification c
      JOIN Classification_Is_For_Stage s ON s.classf_code = c.code
     WHERE s.stage_code = stage_code AND c.date_obsoleted IS NULL
     ORDER BY c.list_order;
END$$

-- procHearingLossRpt: the babies with a hearing disposition of the kinds asked for (confirmed
-- loss, suspected loss, normal hearing; lossTypeWhereClause narrows hearing_disposition):
-- BabyInfo (with milestone_info: ages in months at screening / identification / enrollment, '!'
-- past the milestone age), HearingLossResult, DB_Inp_summary, DB_Outp_summary, Nursery_summary,
-- Enrollment.
DROP PROCEDURE IF EXISTS procHearingLossRpt$$
CREATE PROCEDURE procHearingLossRpt(IN protocol_id CHAR(36), IN InpStage_id CHAR(36), IN OutpStage_id CHAR(36),
    IN whereClause TEXT, IN lossTypeWhereClause TEXT, IN includeContact CHAR(1), IN sortBy VARCHAR(200),
    IN confirmed VARCHAR(1), IN suspected VARCHAR(1), IN normal VARCHAR(1),
    IN ms1_age TINYINT, IN ms2_age TINYINT, IN ms3_age TINYINT)
BEGIN
    CALL procRptSelectBabies(whereClause, sortBy, NULL);
    CALL procRptKeepBabies(CONCAT(
        'SELECT hearing_disposition.baby_id FROM vwRptHearingDisposition hearing_disposition WHERE (',
        '(hearing_disposition.confirmed = ''Y'' AND hearing_disposition.is_loss = ''Y'' AND ', IF(confirmed = 'Y', '1', '0'), ' = 1) OR ',
        '(IFNULL(hearing_disposition.confirmed, ''N'') <> ''Y'' AND hearing_disposition.is_loss = ''Y'' AND ', IF(suspected = 'Y', '1', '0'), ' = 1) OR ',
        '(hearing_disposition.is_loss = ''N'' AND ', IF(normal = 'Y', '1', '0'), ' = 1)) ', IFNULL(lossTypeWhereClause, '')));
    SELECT r.id, r.baby_name, r.birth_date, r.medical_id, r.computed_data_baby_id,
           r.stage1_L_TestDate, r.stage1_L_TestType, r.stage1_L_TestResult, r.stage1_R_TestDate, r.stage1_R_TestType, r.stage1_R_TestResult,
           r.stage2_L_TestDate, r.stage2_L_TestType, r.stage2_L_TestResult, r.stage2_R_TestDate, r.stage2_R_TestType, r.stage2_R_TestResult,
           r.baby_tracking_status, r.HeadResultIn, r.HeadResultOut, r.contact_baby_id, r.PC_id, r.PC_last_name, r.PC_first_name,
           r.PC_ph_number, r.PC_line_1, r.PC_line_2, r.PC_line_3, r.PC_city, r.PC_state, r.PC_zip, r.PC_language, r.Age_in_weeks,
           r.Physician_id, r.Physician_last_name, r.Physician_first_name, r.birth_facility_name, r.nursery,
           CONCAT(IFNULL(CONCAT(ms.scr, IF(ms.scr > IFNULL(ms1_age, 1), '!', '')), '-'), '/',
                  IFNULL(CONCAT(ms.idn, IF(ms.idn > IFNULL(ms2_age, 3), '!', '')), '-'), '/',
                  IFNULL(CONCAT(ms.enr, IF(ms.enr > IFNULL(ms3_age, 6), '!', '')), '-')) AS milestone_info
      FROM tmpRptBaby t
      JOIN vwRptBabyInfo r ON r.id = t.id
      JOIN (SELECT b.id,
                   funcRptAgeMonths(b.birth_datetime, (SELECT MIN(tt.test_date) FROM vwTestListForBaby tt WHERE tt.baby_id = b.id
                        AND tt.stage_code IN ('BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652'))) AS scr,
                   funcRptAgeMonths(b.birth_datetime, (SELECT MIN(hd.date_confirmed) FROM vwRptHearingDisposition hd
                        WHERE hd.baby_id = b.id AND hd.confirmed = 'Y' AND hd.is_loss = 'Y')) AS idn,
                   funcRptAgeMonths(b.birth_datetime, (SELECT MIN(en.date_enrolled) FROM Enrollment en WHERE en.baby_id = b.id)) AS enr
              FROM Baby b) ms ON ms.id = t.id
     ORDER BY t.sort_order;
    SELECT hd.confirmed, hd.ear, dl.description AS Degree_of_Loss, dt.description AS Disposition_Type, hd.date_confirmed,
           hd.baby_id, funcRptAgeMonths(b.birth_datetime, hd.date_confirmed) AS conf_age_months
      FROM tmpRptBaby t
      JOIN Hearing_Disposition hd ON hd.baby_id = t.id
      JOIN Baby b ON b.id = hd.baby_id
      LEFT JOIN Degree_Of_Loss dl ON dl.code = hd.degree_of_loss
      LEFT JOIN Disposition_Type dt ON dt.code = hd.disposition_type
     ORDER BY t.sort_order, hd.date_confirmed, hd.ear;
    CALL procRptStageSummary(InpStage_id, 'N');
    CALL procRptStageSummary(OutpStage_id, 'Y');
    CALL procRptNurserySummary();
    SELECT es.description AS status_description, p.party_name AS enrolled_with, en.date_enrolled, en.status_date, en.baby_id
      FROM tmpRptBaby t
      JOIN Enrollment en ON en.baby_id = t.id
      LEFT JOIN Enrollment_Status es ON es.code = en.status
      LEFT JOIN Party p ON p.id = en.with_party_id
     ORDER BY t.sort_order, en.date_enrolled;
END$$

-- procNeedDxRpt: babies needing a diagnostic evaluation (outpatient refer, no OP -> evaluation,
-- evaluation in process, confirmed loss; or an open recommendation) unless showall = 'Y'; one
-- BabyInfo row per open recommendation (actionWhereClause, " WHERE 1=1 and ..." as the launchers
-- send it, narrows recommended_action), then the notes when includeNotes = 'Y'.
DROP PROCEDURE IF EXISTS procNeedDxRpt$$
CREATE PROCEDURE procNeedDxRpt(IN babyWhereClause TEXT, IN actionWhereClause TEXT, IN includeContact CHAR(1),
    IN includeNotes CHAR(1), IN sortBy VARCHAR(200), IN showall CHAR(1), IN g_or_f_id CHAR(36))
BEGIN
    CALL procRptSelectBabies(babyWhereClause, sortBy, g_or_f_id);
    IF IFNULL(showall, 'N') <> 'Y' THEN
        CALL procRptKeepBabies(CONCAT(
            'SELECT bc.baby_id FROM Baby_Classification bc WHERE bc.classf_code IN (''A1D54BAB-E500-0000-0000-000000000062'',',
            '''A1D54BAB-E500-0000-0000-00000000006A'',''A1D54BAB-E500-0000-0000-000000000085'',''A1D54BAB-E500-0000-0000-000000000086'') ',
            'UNION SELECT ra.baby_id FROM Recommended_Action ra WHERE IFNULL(ra.status, '''') NOT IN ',
            '(''C60840F4-C131-5D52-B022-301D03A13245'',''BAB23D99-43EE-500F-9B93-229B14D6709F'')'));
    END IF;
    SET @ht_sql = CONCAT(
        'SELECT r.id, r.baby_name, r.birth_date, r.medical_id, r.computed_data_baby_id, ',
        'r.stage1_L_TestDate, r.stage1_L_TestType, r.stage1_L_TestResult, r.stage1_R_TestDate, r.stage1_R_TestType, r.stage1_R_TestResult, ',
        'r.stage2_L_TestDate, r.stage2_L_TestType, r.stage2_L_TestResult, r.stage2_R_TestDate, r.stage2_R_TestType, r.stage2_R_TestResult, ',
        'r.birth_facility, act.description AS Recom_action_desc, recommended_action.date_confirmed AS confirmed_date, ',
        'funcCheckFullDate(recommended_action.target_dy, recommended_action.target_mo, recommended_action.target_yr, ''N'') AS target_date, ',
        'r.contact_baby_id, r.PC_id, r.PC_last_name, r.PC_first_name, r.PC_ph_number, r.PC_line_1, r.PC_line_2, r.PC_line_3, ',
        'r.PC_city, r.PC_state, r.PC_zip, r.PC_language, r.Age_in_weeks, r.Physician_id, r.Physician_last_name, r.Physician_first_name, ',
        'r.birth_facility_name, r.nursery, r.baby_tracking_status, r.HeadResultIn, r.HeadResultOut, rst.description AS Recom_action_status, ',
        'recommended_action.id AS recom_id, rf.party_name AS facility_name ',
        'FROM tmpRptBaby t JOIN vwRptBabyInfo r ON r.id = t.id ',
        'LEFT JOIN Recommended_Action recommended_action ON recommended_action.baby_id = t.id ',
        'AND IFNULL(recommended_action.status, '''') NOT IN (''C60840F4-C131-5D52-B022-301D03A13245'',''BAB23D99-43EE-500F-9B93-229B14D6709F'') ',
        'LEFT JOIN Action_Type act ON act.code = recommended_action.type ',
        'LEFT JOIN Recommendation_Status rst ON rst.code = recommended_action.status ',
        'LEFT JOIN Party rf ON rf.id = r.responsible_facility ',
        IFNULL(actionWhereClause, ''), ' ',
        'ORDER BY rf.party_name, act.description, t.sort_order, recommended_action.date_recommended');
    PREPARE ht_stmt FROM @ht_sql;
    EXECUTE ht_stmt;
    DEALLOCATE PREPARE ht_stmt;
    IF includeNotes = 'Y' THEN
        SELECT n.id, n.obj_id AS baby_id, n.property_name, n.value, n.date_created, n.change_datetime
          FROM tmpRptBaby t JOIN vwBabyNotes n ON n.obj_id = t.id
         ORDER BY t.sort_order, n.date_created;
    END IF;
END$$

-- procLabTestingRpt: the babies with lab tests (CMV tests, or tests at the laboratory testing
-- stage): BabyInfo, LabTesting (TestWhereClause, a "where ..." on vwTestListForBaby, narrows the
-- tests), actions (the letters sent for them).
DROP PROCEDURE IF EXISTS procLabTestingRpt$$
CREATE PROCEDURE procLabTestingRpt(IN babyWhereClause TEXT, IN TestWhereClause TEXT, IN includeContact CHAR(1),
    IN FacilityID CHAR(36), IN sortBy VARCHAR(200))
BEGIN
    CALL procRptSelectBabies(babyWhereClause, sortBy, FacilityID);
    CALL procRptKeepBabies(
        'SELECT l.baby_id FROM vwTestListForBaby l WHERE l.stage_code = ''BBBBBBBB-FA1C-4398-9230-045D3CE59676'' OR l.test_type IN (''DAF0BBBB-FA1C-4398-9230-045D3CE596C0'',''DAF0BBBB-FA1C-4398-9230-045D3CE596CE'',''DAF0BBBB-FA1C-4398-9230-045D3CE596CF'')');
    SELECT r.InDate, r.HeadResultOut, r.OutDate, r.contact_baby_id, r.PC_id, r.PC_last_name, r.PC_first_name, r.PC_ph_number,
           r.PC_line_1, r.PC_line_2, r.PC_line_3, r.PC_city, r.PC_state, r.PC_zip, r.PC_language, r.Age_in_weeks,
           r.Physician_id, r.Physician_last_name, r.Physician_first_name, r.birth_facility_name, r.nursery,
           FacilityID AS facility_id,
           (SELECT MAX(l.test_date) FROM vwTestListForBaby l WHERE l.baby_id = r.id) AS max_test_datetime,
           (SELECT MIN(l.test_date) FROM vwTestListForBaby l WHERE l.baby_id = r.id) AS min_test_datetime,
           r.baby_tracking_status, r.baby_name, r.birth_date, r.medical_id, r.birth_facility, r.HeadResultIn, r.id
      FROM tmpRptBaby t JOIN vwRptBabyInfo r ON r.id = t.id
     ORDER BY t.sort_order;
    SET @ht_sql = CONCAT(
        'SELECT vwTestListForBaby.baby_id, vwTestListForBaby.test_id, vwTestListForBaby.test_type, vwTestListForBaby.result, ',
        'vwTestListForBaby.test_type_desc, vwTestListForBaby.test_result_desc, vwTestListForBaby.test_date, vwTestListForBaby.ear, ',
        'vwTestListForBaby.facility_name, vwTestListForBaby.stage_code ',
        'FROM vwTestListForBaby JOIN tmpRptBaby t ON t.id = vwTestListForBaby.baby_id ',
        IF(IFNULL(TRIM(TestWhereClause), '') = '', 'WHERE 1 = 1', TestWhereClause),
        ' AND (vwTestListForBaby.stage_code = ''BBBBBBBB-FA1C-4398-9230-045D3CE59676'' OR vwTestListForBaby.test_type IN ',
        '(''DAF0BBBB-FA1C-4398-9230-045D3CE596C0'',''DAF0BBBB-FA1C-4398-9230-045D3CE596CE'',''DAF0BBBB-FA1C-4398-9230-045D3CE596CF'',''DAF0BBBB-FA1C-4398-9230-045D3CE5969E'')) ',
        'ORDER BY t.sort_order, vwTestListForBaby.test_date');
    PREPARE ht_stmt FROM @ht_sql;
    EXECUTE ht_stmt;
    DEALLOCATE PREPARE ht_stmt;
    SELECT lc.baby_id, l.title AS letter_title, lc.generated_on, lc.printed_on, lc.sent_on, p.party_name AS sent_to
      FROM tmpRptBaby t
      JOIN Letter_Copy lc ON lc.baby_id = t.id
      LEFT JOIN Letter l ON l.id = lc.letter_id
      LEFT JOIN Party p ON p.id = lc.contact_id
     ORDER BY t.sort_order, lc.generated_on;
END$$

-- procAmplificationRpt: the living babies with amplification: BabyInfo, Amplification,
-- AmplificationSummary (JCIH 2007: fitted within a month of the confirmed loss).
DROP PROCEDURE IF EXISTS procAmplificationRpt$$
CREATE PROCEDURE procAmplificationRpt(IN babyWhereClause TEXT, IN includeContact CHAR(1), IN FacilityID CHAR(36), IN sortBy VARCHAR(200))
BEGIN
    CALL procRptSelectBabies(babyWhereClause, sortBy, FacilityID);
    CALL procRptKeepBabies(
        'SELECT a.baby_id FROM Amplification a JOIN Baby b ON b.id = a.baby_id WHERE IFNULL(b.tracking_status, '''') <> ''AD105D1A-B10F-ACE0-0000-000000000004''');
    SELECT r.id, r.baby_name, r.birth_date, r.medical_id, r.baby_tracking_status, r.HeadResultIn, r.HeadResultOut,
           r.contact_baby_id, r.PC_id, r.PC_last_name, r.PC_first_name, r.PC_ph_number, r.PC_line_1, r.PC_line_2, r.PC_line_3,
           r.PC_city, r.PC_state, r.PC_zip, r.PC_language, r.Age_in_weeks, r.Physician_id, r.Physician_last_name,
           r.Physician_first_name, r.birth_facility_name, r.nursery
      FROM tmpRptBaby t JOIN vwRptBabyInfo r ON r.id = t.id
     ORDER BY t.sort_order;
    SELECT a.id, a.baby_id, a.ear, at.description AS type, ast.description AS style, a.date_fitted, a.discontinued_date,
           a.manufacturer, a.model_number, a.serial_number, fp.party_name AS fitter_name,
           funcRptAgeMonths(b.birth_datetime, a.date_fitted) AS age_fitted_months
      FROM tmpRptBaby t
      JOIN Amplification a ON a.baby_id = t.id
      JOIN Baby b ON b.id = a.baby_id
      LEFT JOIN Amplification_Type at ON at.code = a.type
      LEFT JOIN Amplification_Style ast ON ast.code = a.style
      LEFT JOIN Party fp ON fp.id = a.fitter_id
     ORDER BY t.sort_order, a.date_fitted;
    SELECT COUNT(*) AS total_babies,
           SUM(x.confirmed_on IS NOT NULL) AS confirmed_loss_count,
           SUM(x.confirmed_on IS NOT NULL AND x.first_fitted <= x.confirmed_on + INTERVAL 1 MONTH) AS fitted_within_1_month,
           ROUND(100 * SUM(x.confirmed_on IS NOT NULL AND x.first_fitted <= x.confirmed_on + INTERVAL 1 MONTH)
                 / NULLIF(SUM(x.confirmed_on IS NOT NULL), 0), 2) AS percent_within_1_month
      FROM (SELECT t2.id,
                   (SELECT MIN(a.date_fitted) FROM Amplification a WHERE a.baby_id = t2.id) AS first_fitted,
                   (SELECT MIN(IFNULL(hd.date_confirmed, hd.date_evaluated)) FROM vwRptHearingDisposition hd
                     WHERE hd.baby_id = t2.id AND hd.confirmed = 'Y' AND hd.is_loss = 'Y') AS confirmed_on
              FROM tmpRptBaby2 t2) x;
END$$

-- procEarlyInterventionRpt: the living babies with early intervention entries (EnrollmentWhereClause,
-- a "where ..." on Enrollment, narrows them): BabyInfo, EarlyIntervention.
DROP PROCEDURE IF EXISTS procEarlyInterventionRpt$$
CREATE PROCEDURE procEarlyInterventionRpt(IN babyWhereClause TEXT, IN EnrollmentWhereClause TEXT, IN includeContact CHAR(1),
    IN FacilityID CHAR(36), IN sortBy VARCHAR(200))
BEGIN
    CALL procRptSelectBabies(babyWhereClause, sortBy, FacilityID);
    CALL procRptKeepBabies(CONCAT(
        'SELECT Enrollment.baby_id FROM Enrollment JOIN Baby b ON b.id = Enrollment.baby_id ',
        IF(IFNULL(TRIM(EnrollmentWhereClause), '') = '', 'WHERE 1 = 1', EnrollmentWhereClause),
        ' AND IFNULL(b.tracking_status, '''') <> ''AD105D1A-B10F-ACE0-0000-000000000004'''));
    SELECT r.OutDate, r.contact_baby_id, r.PC_id, r.PC_last_name, r.PC_first_name, r.PC_ph_number, r.PC_line_1, r.PC_line_2,
           r.PC_line_3, r.PC_city, r.PC_state, r.PC_zip, r.PC_language, r.Age_in_weeks, r.Physician_id, r.Physician_last_name,
           r.Physician_first_name, r.birth_facility_name, r.nursery,
           (SELECT funcCheckFullDate(MAX(ra.target_dy), MAX(ra.target_mo), MAX(ra.target_yr), 'N') FROM Recommended_Action ra WHERE ra.baby_id = r.id) AS max_target_datetime,
           (SELECT MAX(ra.date_confirmed) FROM Recommended_Action ra WHERE ra.baby_id = r.id) AS max_confirmed_datetime,
           (SELECT funcCheckFullDate(MIN(ra.target_dy), MIN(ra.target_mo), MIN(ra.target_yr), 'N') FROM Recommended_Action ra WHERE ra.baby_id = r.id) AS min_target_datetime,
           (SELECT MIN(ra.date_confirmed) FROM Recommended_Action ra WHERE ra.baby_id = r.id) AS min_confirmed_datetime,
           r.baby_name, r.birth_date, r.medical_id, r.birth_facility, r.HeadResultIn, r.InDate, r.HeadResultOut, r.id
      FROM tmpRptBaby t JOIN vwRptBabyInfo r ON r.id = t.id
     ORDER BY t.sort_order;
    SET @ht_sql = CONCAT(
        'SELECT Enrollment.id, Enrollment.baby_id, Enrollment.with_party_id, Enrollment.date_enrolled, Enrollment.service, ',
        'Enrollment.activities, Enrollment.status, Enrollment.status_date, Enrollment.change_datetime, p.party_name AS EnrolledWithName, ',
        'es.description AS StatusDesc, st.description AS ServiceDesc, ',
        'IFNULL(Enrollment.age_at_enrollment, funcRptAgeMonths(b.birth_datetime, Enrollment.date_enrolled)) AS Age_At_Enrollment, ',
        'Enrollment.private_fund ',
        'FROM Enrollment JOIN tmpRptBaby t ON t.id = Enrollment.baby_id JOIN Baby b ON b.id = Enrollment.baby_id ',
        'LEFT JOIN Party p ON p.id = Enrollment.with_party_id ',
        'LEFT JOIN Enrollment_Status es ON es.code = Enrollment.status ',
        'LEFT JOIN Service_Type st ON st.code = Enrollment.service ',
        IF(IFNULL(TRIM(EnrollmentWhereClause), '') = '', '', EnrollmentWhereClause),
        ' ORDER BY t.sort_order, Enrollment.date_enrolled');
    PREPARE ht_stmt FROM @ht_sql;
    EXECUTE ht_stmt;
    DEALLOCATE PREPARE ht_stmt;
END$$

-- The risk indicators a facility or group offers (id, label).
DROP PROCEDURE IF EXISTS procRiskIndicatorDDLForFaciltyOrFacilityGroup$$
CREATE PROCEDURE procRiskIndicatorDDLForFaciltyOrFacilityGroup(IN g_or_f_id CHAR(36))
BEGIN
    SELECT ri.id, ri.label
      FROM Risk_Indicator ri
      LEFT JOIN Risk_Indicator_Group rg ON rg.id = ri.group_id
     WHERE ri.date_obsoleted IS NULL AND IFNULL(ri.visibility, 1) <> 0
       AND (rg.facility_id IS NULL OR rg.facility_id = g_or_f_id
            OR rg.facility_id IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = g_or_f_id))
     ORDER BY ri.list_order, ri.label;
END$$

-- procRiskIndicatorReport: the babies with a risk indicator marked Yes: BabyInfo (BabyDxTestType
-- holds D, O, T, B for their diagnostic ABR, OAE, tympanometry, behavioral tests),
-- RiskIndicator_list (baby_id, id, risk_label), RiskIndicator_summary (id, risk_label,
-- risk_count), DispositionType_summary and DegreeType_summary (description, count, ear; R, L, S
-- for each), Nursery_summary, the other risks typed in (baby_id, value) and, with
-- includeContact = 'Y', ContactInfo.
DROP PROCEDURE IF EXISTS procRiskIndicatorReport$$
CREATE PROCEDURE procRiskIndicatorReport(IN whereClause TEXT, IN includeContact CHAR(1), IN sortBy VARCHAR(200), IN g_or_f_id CHAR(36))
BEGIN
    CALL procRptSelectBabies(whereClause, sortBy, g_or_f_id);
    CALL procRptKeepBabies('SELECT ri.baby_id FROM Risk_Indicators ri JOIN Risk_Indicator_Result rr ON rr.indicators_id = ri.id WHERE rr.result = ''Y''');
    SELECT r.id, r.last_name, r.first_name, r.birth_date, r.medical_id, r.gender,
           CONCAT(IF(EXISTS (SELECT 1 FROM vwTestListForBaby l WHERE l.baby_id = r.id AND l.test_type = 'DAF0BBBB-FA1C-4398-9230-045D3CE59604'), 'D', ''),
                  IF(EXISTS (SELECT 1 FROM vwTestListForBaby l WHERE l.baby_id = r.id
                               AND l.stage_code IN ('BBBBBBBB-FA1C-4398-9230-045D3CE59655', 'BBBBBBBB-FA1C-4398-9230-045D3CE59665')
                               AND l.test_type IN ('DAF0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE59699')), 'O', ''),
                  IF(EXISTS (SELECT 1 FROM vwTestListForBaby l WHERE l.baby_id = r.id AND l.test_type = 'DAF0BBBB-FA1C-4398-9230-045D3CE59605'), 'T', ''),
                  IF(EXISTS (SELECT 1 FROM vwTestListForBaby l WHERE l.baby_id = r.id
                               AND l.test_type IN ('DAF0BBBB-FA1C-4398-9230-045D3CE59606', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960A',
                                                   'DAF0BBBB-FA1C-4398-9230-045D3CE5960B', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960C')), 'B', '')) AS BabyDxTestType,
           r.baby_tracking_status, r.HeadResultIn, r.HeadResultOut
      FROM tmpRptBaby t JOIN vwRptBabyInfo r ON r.id = t.id
     ORDER BY t.sort_order;
    SELECT ri.baby_id, rr.indicator_id AS id, i.label AS risk_label
      FROM tmpRptBaby t
      JOIN Risk_Indicators ri ON ri.baby_id = t.id
      JOIN Risk_Indicator_Result rr ON rr.indicators_id = ri.id AND rr.result = 'Y'
      JOIN Risk_Indicator i ON i.id = rr.indicator_id
     ORDER BY t.sort_order, i.list_order;
    SELECT i.id, i.label AS risk_label, COUNT(DISTINCT t.id) AS risk_count
      FROM Risk_Indicator i
      LEFT JOIN Risk_Indicator_Result rr ON rr.indicator_id = i.id AND rr.result = 'Y'
      LEFT JOIN Risk_Indicators ri ON ri.id = rr.indicators_id
      LEFT JOIN tmpRptBaby t ON t.id = ri.baby_id
     WHERE i.date_obsoleted IS NULL
     GROUP BY i.id, i.label, i.list_order
     ORDER BY i.list_order, i.label;
    SELECT d.description, COUNT(DISTINCT t.id) AS disposition_type_count, e.ear
      FROM Disposition_Type d
      CROSS JOIN (SELECT 'R' AS ear, 1 AS n UNION ALL SELECT 'L', 2 UNION ALL SELECT 'S', 3) e
      LEFT JOIN Hearing_Disposition hd ON hd.disposition_type = d.code AND LEFT(hd.ear, 1) = e.ear
      LEFT JOIN tmpRptBaby t ON t.id = hd.baby_id
     GROUP BY d.code, d.description, d.list_order, e.ear, e.n
     ORDER BY d.list_order, e.n;
    SELECT d.description, COUNT(DISTINCT t2.id) AS degree_type_count, e.ear
      FROM Degree_Of_Loss d
      CROSS JOIN (SELECT 'R' AS ear, 1 AS n UNION ALL SELECT 'L', 2 UNION ALL SELECT 'S', 3) e
      LEFT JOIN Hearing_Disposition hd ON hd.degree_of_loss = d.code AND LEFT(hd.ear, 1) = e.ear
      LEFT JOIN tmpRptBaby2 t2 ON t2.id = hd.baby_id
     GROUP BY d.code, d.description, d.list_order, e.ear, e.n
     ORDER BY d.list_order, e.n;
    CALL procRptNurserySummary();
    SELECT o.obj_id AS baby_id, o.value
      FROM tmpRptBaby t JOIN vwOtherRisks o ON o.obj_id = t.id
     ORDER BY t.sort_order;
    IF includeContact = 'Y' THEN
        SELECT c.contact_baby_id AS baby_id, c.PC_id, c.PC_last_name, c.PC_first_name, c.PC_ph_number, c.PC_line_1, c.PC_line_2,
               c.PC_line_3, c.PC_city, c.PC_state, c.PC_zip, c.PC_language, c.Physician_id, c.Physician_last_name, c.Physician_first_name
          FROM tmpRptBaby t JOIN vwRptContact c ON c.contact_baby_id = t.id
         ORDER BY t.sort_order;
    END IF;
END$$

-- ---------------------------------------------------------------------------------------------
-- Duplicates (data cleaning)
-- ---------------------------------------------------------------------------------------------

-- The baby fields the custom duplicates report can match on (CustomDuplicatesReport.MatchFields).
DROP PROCEDURE IF EXISTS procRptDuplicateRows$$
CREATE PROCEDURE procRptDuplicateRows(IN key_expr TEXT)
BEGIN
    -- key_expr: the expression over d (vwRptDuplicateFields) two babies share to be duplicates.
    DROP TEMPORARY TABLE IF EXISTS tmpRptDupKey;
    SET @ht_sql = CONCAT('CREATE TEMPORARY TABLE tmpRptDupKey SELECT d.id, ', key_expr, ' AS match_key ',
                         'FROM vwRptDuplicateFields d JOIN tmpRptBaby t ON t.id = d.id');
    PREPARE ht_stmt FROM @ht_sql;
    EXECUTE ht_stmt;
    DEALLOCATE PREPARE ht_stmt;
    DELETE FROM tmpRptDupKey WHERE match_key IS NULL;
END$$

CREATE OR REPLACE VIEW vwRptDuplicateFields AS
SELECT b.id, b.total_days_in_any_nicu, b.current_location, L.nursery_description AS nursery_desc, L.stateName AS bstate_desc,
       b.deceased, b.last_name, b.first_name, b.middle_names, b.gender, b.entered_on, b.change_datetime, b.change_user_id,
       b.gestation_period, b.brn, b.birth_datetime, b.weight, b.birth_order, L.birth_facility AS birth_facility_name,
       L.responsible_facility_name, pr.description AS protocol_desc, L.tracking_status_description AS tstatus_desc,
       b.ht35_UniqueID, b.deceased_date_dy, b.deceased_date_mo, b.deceased_date_yr, L.SourceFacilityName AS src_facility_name,
       L.baby_IDNumber AS medical_id,
       CONCAT(IFNULL(b.last_name, ''), ', ', IFNULL(b.first_name, '')) AS baby_name
  FROM Baby b
  JOIN vwBabyListRow L ON L.baby_id = b.id
  LEFT JOIN HTProtocol pr ON pr.id = b.protocol_used$$

-- procRptDuplicateResult: the babies of tmpRptDupKey whose match_key another baby shares.
DROP PROCEDURE IF EXISTS procRptDuplicateResult$$
CREATE PROCEDURE procRptDuplicateResult()
BEGIN
    DROP TEMPORARY TABLE IF EXISTS tmpRptDupKeys;
    CREATE TEMPORARY TABLE tmpRptDupKeys SELECT k.match_key FROM tmpRptDupKey k GROUP BY k.match_key HAVING COUNT(DISTINCT k.id) > 1;
    SELECT k.match_key, d.*
      FROM tmpRptDupKey k
      JOIN tmpRptDupKeys s ON s.match_key = k.match_key
      JOIN vwRptDuplicateFields d ON d.id = k.id
     ORDER BY k.match_key, d.birth_order, d.last_name, d.first_name;
END$$

-- procDuplicateMedicalIdRpt: the babies sharing a medical id (any facility's) with another.
DROP PROCEDURE IF EXISTS procDuplicateMedicalIdRpt$$
CREATE PROCEDURE procDuplicateMedicalIdRpt(IN whereClause TEXT)
BEGIN
    CALL procRptSelectBabies(whereClause, NULL, NULL);
    DROP TEMPORARY TABLE IF EXISTS tmpRptDupKey;
    CREATE TEMPORARY TABLE tmpRptDupKey
    SELECT DISTINCT m.person_id AS id, m.IDNumber AS match_key
      FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m JOIN tmpRptBaby t ON t.id = m.person_id
     WHERE IFNULL(TRIM(m.IDNumber), '') <> '';
    CALL procRptDuplicateResult();
END$$

-- procProbableDuplicatesRpt: the babies sharing last name and birth date with another.
DROP PROCEDURE IF EXISTS procProbableDuplicatesRpt$$
CREATE PROCEDURE procProbableDuplicatesRpt(IN whereClause TEXT)
BEGIN
    CALL procRptSelectBabies(whereClause, NULL, NULL);
    CALL procRptDuplicateRows('CONCAT(UPPER(TRIM(d.last_name)), ''|'', DATE(d.birth_datetime))');
    CALL procRptDuplicateResult();
END$$

-- procCustomDuplicatesRpt: the babies sharing every field of matchfields (a comma-separated list
-- of CustomDuplicatesReport.MatchFields names) with another: id, duplicate_group, then the match
-- fields in their order, as the launcher's grid reads them by position.
DROP PROCEDURE IF EXISTS procCustomDuplicatesRpt$$
CREATE PROCEDURE procCustomDuplicatesRpt(IN whereClause TEXT, IN matchfields TEXT)
BEGIN
    DECLARE fields TEXT DEFAULT TRIM(BOTH ',' FROM REPLACE(REPLACE(IFNULL(matchfields, ''), ' ', ''), '''', ''));
    IF fields = '' OR fields NOT REGEXP '^[A-Za-z0-9_]+(,[A-Za-z0-9_]+)*$' THEN
        SIGNAL SQLSTATE '45000' SET MYSQL_ERRNO = 52225, MESSAGE_TEXT = 'No fields to match on';
    END IF;
    CALL procRptSelectBabies(whereClause, NULL, NULL);
    CALL procRptDuplicateRows(CONCAT('CONCAT_WS(''|'', d.', REPLACE(fields, ',', ', d.'), ')'));
    DROP TEMPORARY TABLE IF EXISTS tmpRptDupKeys;
    CREATE TEMPORARY TABLE tmpRptDupKeys SELECT k.match_key FROM tmpRptDupKey k GROUP BY k.match_key HAVING COUNT(DISTINCT k.id) > 1;
    SET @ht_sql = CONCAT('SELECT d.id, DENSE_RANK() OVER (ORDER BY k.match_key) AS duplicate_group, d.', REPLACE(fields, ',', ', d.'),
        ' FROM tmpRptDupKey k JOIN tmpRptDupKeys s ON s.match_key = k.match_key JOIN vwRptDuplicateFields d ON d.id = k.id',
        ' ORDER BY duplicate_group, d.last_name, d.first_name');
    PREPARE ht_stmt FROM @ht_sql;
    EXECUTE ht_stmt;
    DEALLOCATE PREPARE ht_stmt;
END$$

-- ---------------------------------------------------------------------------------------------
-- Summaries: the babies by facility (or group), counted per classification
-- ---------------------------------------------------------------------------------------------

-- The boxes of the summary reports, in the order the report classes read them by position:
-- HS_* Hospital and Quarterly summary (inpatient: deceased, pass, referred, inconclusive, then
-- not screened; outpatient: pass, inconclusive, refer, no information, then not screened;
-- evaluation: normal, four not evaluated, in process, confirmed loss, out of jurisdiction),
-- FC_* the flow chart (inpatient: deceased, pass, inconclusive, referred, then not screened;
-- outpatient: pass, inconclusive, refer, straight to evaluation, then not screened).
CREATE OR REPLACE VIEW vwRptSummaryLabel AS
SELECT x.section, x.ord, x.classf_code, c.label
  FROM (SELECT 'HS_INP' AS section, 0 AS ord, 'A1D54BAB-E500-0000-0000-000000000040' AS classf_code
        UNION ALL SELECT 'HS_INP', 1, 'A1D54BAB-E500-0000-0000-00000000001A'
        UNION ALL SELECT 'HS_INP', 2, 'A1D54BAB-E500-0000-0000-00000000001B'
        UNION ALL SELECT 'HS_INP', 3, 'A1D54BAB-E500-0000-0000-00000000003B'
        UNION ALL SELECT 'HS_INP', 4, 'A1D54BAB-E500-0000-0000-00000000003A'
        UNION ALL SELECT 'HS_INP', 5, 'A1D54BAB-E500-0000-0000-00000000003C'
        UNION ALL SELECT 'HS_INP', 6, 'A1D54BAB-E500-0000-0000-00000000003D'
        UNION ALL SELECT 'HS_INP', 7, 'A1D54BAB-E500-0000-0000-00000000003E'
        UNION ALL SELECT 'HS_OUTP', 0, 'A1D54BAB-E500-0000-0000-000000000061'
        UNION ALL SELECT 'HS_OUTP', 1, 'A1D54BAB-E500-0000-0000-000000000063'
        UNION ALL SELECT 'HS_OUTP', 2, 'A1D54BAB-E500-0000-0000-000000000062'
        UNION ALL SELECT 'HS_OUTP', 3, 'A1D54BAB-E500-0000-0000-000000000069'
        UNION ALL SELECT 'HS_OUTP', 4, 'A1D54BAB-E500-0000-0000-000000000064'
        UNION ALL SELECT 'HS_OUTP', 5, 'A1D54BAB-E500-0000-0000-000000000065'
        UNION ALL SELECT 'HS_OUTP', 6, 'A1D54BAB-E500-0000-0000-000000000066'
        UNION ALL SELECT 'HS_OUTP', 7, 'A1D54BAB-E500-0000-0000-000000000067'
        UNION ALL SELECT 'HS_OUTP', 8, 'A1D54BAB-E500-0000-0000-000000000068'
        UNION ALL SELECT 'HS_OUTP', 9, 'A1D54BAB-E500-0000-0000-00000000006A'
        UNION ALL SELECT 'HS_EVAL', 0, 'A1D54BAB-E500-0000-0000-000000000081'
        UNION ALL SELECT 'HS_EVAL', 1, 'A1D54BAB-E500-0000-0000-000000000082'
        UNION ALL SELECT 'HS_EVAL', 2, 'A1D54BAB-E500-0000-0000-000000000083'
        UNION ALL SELECT 'HS_EVAL', 3, 'A1D54BAB-E500-0000-0000-000000000084'
        UNION ALL SELECT 'HS_EVAL', 4, 'A1D54BAB-E500-0000-0000-000000000088'
        UNION ALL SELECT 'HS_EVAL', 5, 'A1D54BAB-E500-0000-0000-000000000085'
        UNION ALL SELECT 'HS_EVAL', 6, 'A1D54BAB-E500-0000-0000-000000000086'
        UNION ALL SELECT 'HS_EVAL', 7, 'A1D54BAB-E500-0000-0000-000000000096'
        UNION ALL SELECT 'FC_INP', 0, 'A1D54BAB-E500-0000-0000-000000000040'
        UNION ALL SELECT 'FC_INP', 1, 'A1D54BAB-E500-0000-0000-00000000001A'
        UNION ALL SELECT 'FC_INP', 2, 'A1D54BAB-E500-0000-0000-00000000003B'
        UNION ALL SELECT 'FC_INP', 3, 'A1D54BAB-E500-0000-0000-00000000001B'
        UNION ALL SELECT 'FC_INP', 4, 'A1D54BAB-E500-0000-0000-00000000003A'
        UNION ALL SELECT 'FC_INP', 5, 'A1D54BAB-E500-0000-0000-00000000003C'
        UNION ALL SELECT 'FC_INP', 6, 'A1D54BAB-E500-0000-0000-00000000003D'
        UNION ALL SELECT 'FC_INP', 7, 'A1D54BAB-E500-0000-0000-00000000003E'
        UNION ALL SELECT 'FC_OUTP', 0, 'A1D54BAB-E500-0000-0000-000000000061'
        UNION ALL SELECT 'FC_OUTP', 1, 'A1D54BAB-E500-0000-0000-000000000063'
        UNION ALL SELECT 'FC_OUTP', 2, 'A1D54BAB-E500-0000-0000-000000000062'
        UNION ALL SELECT 'FC_OUTP', 3, 'A1D54BAB-E500-0000-0000-00000000006A'
        UNION ALL SELECT 'FC_OUTP', 4, 'A1D54BAB-E500-0000-0000-000000000069'
        UNION ALL SELECT 'FC_OUTP', 5, 'A1D54BAB-E500-0000-0000-000000000064'
        UNION ALL SELECT 'FC_OUTP', 6, 'A1D54BAB-E500-0000-0000-000000000065'
        UNION ALL SELECT 'FC_OUTP', 7, 'A1D54BAB-E500-0000-0000-000000000066'
        UNION ALL SELECT 'FC_OUTP', 8, 'A1D54BAB-E500-0000-0000-000000000067'
        UNION ALL SELECT 'FC_OUTP', 9, 'A1D54BAB-E500-0000-0000-000000000068') x
  JOIN HTClassification c ON c.code = x.classf_code$$

-- procRptGroupBabies: gives each baby of tmpRptBaby its g_or_f_id: the group (group_mode 0),
-- its birth facility (1) or its inpatient screening facility, else its responsible facility (2);
-- the group when that is unknown. Refreshes tmpRptBaby2.
DROP PROCEDURE IF EXISTS procRptGroupBabies$$
CREATE PROCEDURE procRptGroupBabies(IN group_mode TINYINT, IN group_id CHAR(36))
BEGIN
    ALTER TABLE tmpRptBaby ADD COLUMN g_or_f_id CHAR(36) NULL;
    UPDATE tmpRptBaby t JOIN Baby b ON b.id = t.id
       SET t.g_or_f_id = CASE IFNULL(group_mode, 0)
             WHEN 0 THEN group_id
             WHEN 1 THEN b.birthing_facility_id
             ELSE IFNULL((SELECT e.facility_id FROM Most_Conclusive_Result mc JOIN Test tt ON tt.ID = mc.test_id
                           JOIN Event e ON e.id = tt.event_id
                          WHERE mc.baby_id = b.id AND mc.date_obsoleted IS NULL
                            AND mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643' LIMIT 1), b.responsible_facility) END;
    UPDATE tmpRptBaby t SET t.g_or_f_id = group_id WHERE t.g_or_f_id IS NULL;
    DROP TEMPORARY TABLE IF EXISTS tmpRptBaby2;
    CREATE TEMPORARY TABLE tmpRptBaby2 (PRIMARY KEY (id)) SELECT t.id, t.sort_order, t.g_or_f_id FROM tmpRptBaby t;
END$$

-- procRptGOrF: the facilities (or groups) of the grouped babies: (id, name), or (name, id).
DROP PROCEDURE IF EXISTS procRptGOrF$$
CREATE PROCEDURE procRptGOrF(IN name_first CHAR(1))
BEGIN
    IF name_first = 'Y' THEN
        SELECT IFNULL(MAX(n.party_name), 'Unknown') AS name, t.g_or_f_id AS id
          FROM tmpRptBaby t LEFT JOIN vwFacilityNameOrGroupName n ON n.id = t.g_or_f_id
         GROUP BY t.g_or_f_id ORDER BY name;
    ELSE
        SELECT t.g_or_f_id AS id, IFNULL(MAX(n.party_name), 'Unknown') AS name
          FROM tmpRptBaby t LEFT JOIN vwFacilityNameOrGroupName n ON n.id = t.g_or_f_id
         GROUP BY t.g_or_f_id ORDER BY name;
    END IF;
END$$

-- procRptSectionCount: (label, bcount, g_or_f_id) of the grouped babies per box of a section, by
-- facility then box order (boxes nobody is in are left out; the report classes add them). A baby
-- in none of the section's boxes counts as no inpatient information where the section has that box.
DROP PROCEDURE IF EXISTS procRptSectionCount$$
CREATE PROCEDURE procRptSectionCount(IN section VARCHAR(10))
BEGIN
    SELECT l.label, COUNT(DISTINCT t.id) AS bcount, t.g_or_f_id
      FROM vwRptSummaryLabel l
      JOIN (SELECT t1.id, t1.g_or_f_id, bc.classf_code FROM tmpRptBaby t1 JOIN Baby_Classification bc ON bc.baby_id = t1.id
            UNION ALL
            SELECT t2.id, t2.g_or_f_id, 'A1D54BAB-E500-0000-0000-00000000003E' FROM tmpRptBaby2 t2
             WHERE NOT EXISTS (SELECT 1 FROM Baby_Classification bc2 JOIN vwRptSummaryLabel l2 ON l2.classf_code = bc2.classf_code
                                WHERE bc2.baby_id = t2.id AND l2.section = section)) t ON t.classf_code = l.classf_code
     WHERE l.section = section
     GROUP BY t.g_or_f_id, l.ord, l.label
     ORDER BY t.g_or_f_id, l.ord;
END$$

DROP PROCEDURE IF EXISTS procGetHospitalSummaryMetaData$$
CREATE PROCEDURE procGetHospitalSummaryMetaData()
BEGIN
    SELECT l.label, l.classf_code AS code FROM vwRptSummaryLabel l WHERE l.section = 'HS_INP' ORDER BY l.ord;
    SELECT l.label, l.classf_code AS code FROM vwRptSummaryLabel l WHERE l.section = 'HS_OUTP' ORDER BY l.ord;
    SELECT l.label, l.classf_code AS code FROM vwRptSummaryLabel l WHERE l.section = 'HS_EVAL' ORDER BY l.ord;
END$$

-- procHospitalSummaryReport: InpCount, OutpCount, EvalCount (label, bcount, g_or_f_id), g_or_f.
DROP PROCEDURE IF EXISTS procHospitalSummaryReport$$
CREATE PROCEDURE procHospitalSummaryReport(IN whereClause TEXT, IN GROUP_MODE TINYINT, IN GROUP_ID CHAR(36))
BEGIN
    CALL procRptSelectBabies(whereClause, NULL, GROUP_ID);
    CALL procRptGroupBabies(GROUP_MODE, GROUP_ID);
    CALL procRptSectionCount('HS_INP');
    CALL procRptSectionCount('HS_OUTP');
    CALL procRptSectionCount('HS_EVAL');
    CALL procRptGOrF('N');
END$$

-- procQuarterlySummaryReport: InpCount and OutpCount (label, bcount, g_or_f_id, quarter_number:
-- the babies of each quarter's condition on baby), EvalCount (label, bcount, g_or_f_id), g_or_f
-- (name, id).
DROP PROCEDURE IF EXISTS procQuarterlySummaryReport$$
CREATE PROCEDURE procQuarterlySummaryReport(IN whereClause TEXT, IN QUARTER1_CONDITION VARCHAR(150),
    IN QUARTER2_CONDITION VARCHAR(150), IN QUARTER3_CONDITION VARCHAR(150), IN QUARTER4_CONDITION VARCHAR(150),
    IN GROUP_MODE TINYINT, IN GROUP_ID CHAR(36))
BEGIN
    DECLARE q INT DEFAULT 1;
    DECLARE cond VARCHAR(150);
    CALL procRptSelectBabies(whereClause, NULL, GROUP_ID);
    CALL procRptGroupBabies(GROUP_MODE, GROUP_ID);
    DROP TEMPORARY TABLE IF EXISTS tmpRptQuarter;
    CREATE TEMPORARY TABLE tmpRptQuarter (id CHAR(36), quarter_number INT);
    WHILE q <= 4 DO
        -- The conditions carry the client's dates as text (month/day/year, then the time): made ISO.
        SET cond = REGEXP_REPLACE(ELT(q, QUARTER1_CONDITION, QUARTER2_CONDITION, QUARTER3_CONDITION, QUARTER4_CONDITION),
                                  '''([0-9]{1,2})/([0-9]{1,2})/([0-9]{4})[^'']*?( [0-9]{1,2}:[0-9]{2}:[0-9]{2})''', '''\\3-\\1-\\2\\4''');
        IF IFNULL(TRIM(cond), '') <> '' THEN
            SET @ht_sql = CONCAT('INSERT INTO tmpRptQuarter SELECT baby.id, ', q, ' FROM tmpRptBaby t JOIN Baby baby ON baby.id = t.id WHERE ', cond);
            PREPARE ht_stmt FROM @ht_sql;
            EXECUTE ht_stmt;
            DEALLOCATE PREPARE ht_stmt;
        END IF;
        SET q = q + 1;
    END WHILE;
    SELECT l.label, COUNT(DISTINCT t.id) AS bcount, t.g_or_f_id, tq.quarter_number
      FROM vwRptSummaryLabel l JOIN Baby_Classification bc ON bc.classf_code = l.classf_code
      JOIN tmpRptBaby t ON t.id = bc.baby_id JOIN tmpRptQuarter tq ON tq.id = t.id
     WHERE l.section = 'HS_INP'
     GROUP BY t.g_or_f_id, l.ord, l.label, tq.quarter_number
     ORDER BY t.g_or_f_id, l.ord, tq.quarter_number;
    SELECT l.label, COUNT(DISTINCT t2.id) AS bcount, t2.g_or_f_id, tq.quarter_number
      FROM vwRptSummaryLabel l JOIN Baby_Classification bc ON bc.classf_code = l.classf_code
      JOIN tmpRptBaby2 t2 ON t2.id = bc.baby_id JOIN tmpRptQuarter tq ON tq.id = t2.id
     WHERE l.section = 'HS_OUTP'
     GROUP BY t2.g_or_f_id, l.ord, l.label, tq.quarter_number
     ORDER BY t2.g_or_f_id, l.ord, tq.quarter_number;
    CALL procRptSectionCount('HS_EVAL');
    CALL procRptGOrF('Y');
END$$

-- The flow chart's boxes under the labels FlowChartReport looks them up by, in the order it reads
-- them by position: inpatient (deceased, then the screened: passed, inconclusive, referred, then
-- the not screened, NICU being the missed or no-information babies of a NICU nursery), outpatient
-- (passed, inconclusive, referred, straight to evaluation, then the not screened), evaluation
-- (normal, four not evaluated, in process, confirmed loss, out of jurisdiction) and the
-- recommended actions of the babies in process.
CREATE OR REPLACE VIEW vwRptFlowChartLabel AS
SELECT 'FC_INP' AS section, 0 AS ord, 'A1D54BAB-E500-0000-0000-000000000040' AS classf_code, 'Deceased' AS label
UNION ALL SELECT 'FC_INP', 1, 'A1D54BAB-E500-0000-0000-00000000001A', 'Passed'
UNION ALL SELECT 'FC_INP', 2, 'A1D54BAB-E500-0000-0000-00000000003B', 'Inconclusive'
UNION ALL SELECT 'FC_INP', 3, 'A1D54BAB-E500-0000-0000-00000000001B', 'Referred'
UNION ALL SELECT 'FC_INP', 4, 'A1D54BAB-E500-0000-0000-00000000003C', 'Refused'
UNION ALL SELECT 'FC_INP', 5, 'A1D54BAB-E500-0000-0000-00000000003D', 'Transferred Out'
UNION ALL SELECT 'FC_INP', 6, 'A1D54BAB-E500-0000-0000-00000000003A', 'Missed'
UNION ALL SELECT 'FC_INP', 7, 'A1D54BAB-E500-0000-0000-00000000003E', 'No Info.'
UNION ALL SELECT 'FC_INP', 8, 'NICU', 'NICU'
UNION ALL SELECT 'FC_OUTP', 0, 'A1D54BAB-E500-0000-0000-000000000061', 'Passed'
UNION ALL SELECT 'FC_OUTP', 1, 'A1D54BAB-E500-0000-0000-000000000063', 'Inconclusive'
UNION ALL SELECT 'FC_OUTP', 2, 'A1D54BAB-E500-0000-0000-000000000062', 'Referred'
UNION ALL SELECT 'FC_OUTP', 3, 'A1D54BAB-E500-0000-0000-00000000006A', 'No Out. Scrn->Eval'
UNION ALL SELECT 'FC_OUTP', 4, 'A1D54BAB-E500-0000-0000-000000000065', 'Broken Appt.'
UNION ALL SELECT 'FC_OUTP', 5, 'A1D54BAB-E500-0000-0000-000000000066', 'Refused'
UNION ALL SELECT 'FC_OUTP', 6, 'A1D54BAB-E500-0000-0000-000000000067', 'Scheduled'
UNION ALL SELECT 'FC_OUTP', 7, 'A1D54BAB-E500-0000-0000-000000000068', 'Deceased'
UNION ALL SELECT 'FC_OUTP', 8, 'A1D54BAB-E500-0000-0000-000000000064', 'Discontinued'
UNION ALL SELECT 'FC_OUTP', 9, 'A1D54BAB-E500-0000-0000-000000000069', 'No Info.'
UNION ALL SELECT 'FC_EVAL', 0, 'A1D54BAB-E500-0000-0000-000000000081', 'Normal Hearing'
UNION ALL SELECT 'FC_EVAL', 1, 'A1D54BAB-E500-0000-0000-000000000083', 'Need to Locate'
UNION ALL SELECT 'FC_EVAL', 2, 'A1D54BAB-E500-0000-0000-000000000082', 'Discontinued'
UNION ALL SELECT 'FC_EVAL', 3, 'A1D54BAB-E500-0000-0000-000000000084', 'Refused Dx'
UNION ALL SELECT 'FC_EVAL', 4, 'A1D54BAB-E500-0000-0000-000000000096', 'Out of Jurisdiction'
UNION ALL SELECT 'FC_EVAL', 5, 'A1D54BAB-E500-0000-0000-000000000085', 'Evaluation In Process'
UNION ALL SELECT 'FC_EVAL', 6, 'A1D54BAB-E500-0000-0000-000000000086', 'Confirmed Loss'
UNION ALL SELECT 'FC_EVAL', 7, 'A1D54BAB-E500-0000-0000-000000000088', 'Deceased'
UNION ALL SELECT 'FC_RECOM', 0, '00C0BBBB-FA1C-4398-9230-045D3CE59603', 'Needs DxABR'
UNION ALL SELECT 'FC_RECOM', 1, '00C0BBBB-FA1C-4398-9230-045D3CE59604', 'Needs Behavioral'
UNION ALL SELECT 'FC_RECOM', 2, '00C0BBBB-FA1C-4398-9230-045D3CE59606', 'Needs OAE(Dx)'
UNION ALL SELECT 'FC_RECOM', 3, '00C0BBBB-FA1C-4398-9230-045D3CE59605', 'Medical Follow up'
UNION ALL SELECT 'FC_RECOM', 4, '00C0BBBB-FA1C-4398-9230-045D3CE59607', 'Monitor Risks'
UNION ALL SELECT 'FC_RECOM', 5, '00C0BBBB-FA1C-4398-9230-045D3CE59601', 'Amplification prescription'$$

-- The flow chart's boxes: InpScreening, OutpScreening, Evaluation (label), RecommendedActions
-- (the action types), HearingLosses (the disposition types).
DROP PROCEDURE IF EXISTS procGetFlowChartMetaData$$
CREATE PROCEDURE procGetFlowChartMetaData()
BEGIN
    SELECT l.label, l.classf_code AS code FROM vwRptFlowChartLabel l WHERE l.section = 'FC_INP' ORDER BY l.ord;
    SELECT l.label, l.classf_code AS code FROM vwRptFlowChartLabel l WHERE l.section = 'FC_OUTP' ORDER BY l.ord;
    SELECT l.label, l.classf_code AS code FROM vwRptFlowChartLabel l WHERE l.section = 'FC_EVAL' ORDER BY l.ord;
    SELECT l.label, l.classf_code AS code FROM vwRptFlowChartLabel l WHERE l.section = 'FC_RECOM' ORDER BY l.ord;
    SELECT d.description AS label, d.code FROM Disposition_Type d WHERE d.date_obsoleted IS NULL ORDER BY d.list_order, d.description;
END$$

-- procFlowChartReport: InpLeafCount (a baby with no inpatient box counts as no information),
-- OutpLeftLeafCount, OutpRightLeafCount (the babies of each outpatient column by their outpatient
-- box, no information when none), EvalLeafCount, RecomCount (babies in process per recommended action type),
-- ConfirmedCount (babies with a confirmed loss per disposition type), RiskIndicatorCount (g_or_f_id,
-- monitored_pass, bcount: babies with a risk indicator, passed and monitored or not), g_or_f,
-- AllBabies (g_or_f_id, id).
DROP PROCEDURE IF EXISTS procFlowChartReport$$
CREATE PROCEDURE procFlowChartReport(IN whereClause TEXT, IN GROUP_MODE TINYINT, IN GROUP_ID CHAR(36))
BEGIN
    CALL procRptSelectBabies(whereClause, NULL, GROUP_ID);
    CALL procRptGroupBabies(GROUP_MODE, GROUP_ID);
    DROP TEMPORARY TABLE IF EXISTS tmpRptFC;
    CREATE TEMPORARY TABLE tmpRptFC
    SELECT t.id, t.g_or_f_id,
           IFNULL((SELECT bc.classf_code FROM Baby_Classification bc JOIN vwRptFlowChartLabel l ON l.classf_code = bc.classf_code
                    WHERE bc.baby_id = t.id AND l.section = 'FC_INP' LIMIT 1), 'A1D54BAB-E500-0000-0000-00000000003E') AS inp,
           IFNULL((SELECT bc.classf_code FROM Baby_Classification bc JOIN vwRptFlowChartLabel l ON l.classf_code = bc.classf_code
                    WHERE bc.baby_id = t.id AND l.section = 'FC_OUTP' LIMIT 1), 'A1D54BAB-E500-0000-0000-000000000069') AS outp,
           (SELECT bc.classf_code FROM Baby_Classification bc JOIN vwRptFlowChartLabel l ON l.classf_code = bc.classf_code
             WHERE bc.baby_id = t.id AND l.section = 'FC_EVAL' LIMIT 1) AS eval,
           IFNULL(b.nursery_level_code = '5241E709-B9F6-512A-8CD1-90E8E82E54E4', 0) AS nicu
      FROM tmpRptBaby t JOIN Baby b ON b.id = t.id;
    SELECT l.label, COUNT(*) AS bcount, x.g_or_f_id
      FROM tmpRptFC x JOIN vwRptFlowChartLabel l ON l.section = 'FC_INP'
       AND l.classf_code = IF(x.nicu = 1 AND x.inp IN ('A1D54BAB-E500-0000-0000-00000000003A', 'A1D54BAB-E500-0000-0000-00000000003E'), 'NICU', x.inp)
     GROUP BY x.g_or_f_id, l.ord, l.label ORDER BY x.g_or_f_id, l.ord;
    -- the outpatient columns: the babies referred or inconclusive at inpatient screening (left)
    -- and those not screened there (right), by their outpatient box
    SELECT l.label, COUNT(*) AS bcount, x.g_or_f_id
      FROM tmpRptFC x JOIN vwRptFlowChartLabel l ON l.section = 'FC_OUTP' AND l.classf_code = x.outp
     WHERE x.inp IN ('A1D54BAB-E500-0000-0000-00000000001B', 'A1D54BAB-E500-0000-0000-00000000003B')
     GROUP BY x.g_or_f_id, l.ord, l.label ORDER BY x.g_or_f_id, l.ord;
    SELECT l.label, COUNT(*) AS bcount, x.g_or_f_id
      FROM tmpRptFC x JOIN vwRptFlowChartLabel l ON l.section = 'FC_OUTP' AND l.classf_code = x.outp
     WHERE x.inp IN ('A1D54BAB-E500-0000-0000-00000000003C', 'A1D54BAB-E500-0000-0000-00000000003D',
                     'A1D54BAB-E500-0000-0000-00000000003A', 'A1D54BAB-E500-0000-0000-00000000003E')
     GROUP BY x.g_or_f_id, l.ord, l.label ORDER BY x.g_or_f_id, l.ord;
    SELECT l.label, COUNT(*) AS bcount, x.g_or_f_id
      FROM tmpRptFC x JOIN vwRptFlowChartLabel l ON l.section = 'FC_EVAL' AND l.classf_code = x.eval
     GROUP BY x.g_or_f_id, l.ord, l.label ORDER BY x.g_or_f_id, l.ord;
    SELECT l.label, COUNT(DISTINCT x.id) AS bcount, x.g_or_f_id
      FROM tmpRptFC x JOIN Recommended_Action ra ON ra.baby_id = x.id
      JOIN vwRptFlowChartLabel l ON l.section = 'FC_RECOM' AND l.classf_code = ra.type
     WHERE x.eval = 'A1D54BAB-E500-0000-0000-000000000085'
     GROUP BY x.g_or_f_id, l.ord, l.label ORDER BY x.g_or_f_id, l.ord;
    SELECT d.description AS label, COUNT(DISTINCT x.id) AS bcount, x.g_or_f_id
      FROM Disposition_Type d JOIN vwRptHearingDisposition hd ON hd.disposition_type = d.code AND hd.confirmed = 'Y' AND hd.is_loss = 'Y'
      JOIN tmpRptFC x ON x.id = hd.baby_id
     WHERE x.eval = 'A1D54BAB-E500-0000-0000-000000000086'
     GROUP BY x.g_or_f_id, d.list_order, d.description ORDER BY x.g_or_f_id, d.list_order;
    SELECT t.g_or_f_id,
           IF(EXISTS (SELECT 1 FROM Recommended_Action ra WHERE ra.baby_id = t.id AND ra.type = '00C0BBBB-FA1C-4398-9230-045D3CE59607'), 'Y', 'N') AS monitored_pass,
           COUNT(*) AS bcount
      FROM tmpRptBaby t
     WHERE funcCheckBabyRisk(t.id) = 'Y'
       AND EXISTS (SELECT 1 FROM Baby_Classification bc WHERE bc.baby_id = t.id
                    AND bc.classf_code IN ('A1D54BAB-E500-0000-0000-00000000001A', 'A1D54BAB-E500-0000-0000-000000000061'))
     GROUP BY t.g_or_f_id, monitored_pass;
    CALL procRptGOrF('N');
    SELECT t2.g_or_f_id, t2.id FROM tmpRptBaby2 t2 ORDER BY t2.g_or_f_id;
END$$

-- procTechSummaryReport: TechSummary (per facility: the babies, and per stage those not screened
-- and those whose most conclusive ear results are both OAE, both A-ABR or mixed; abr_nonpass_oae:
-- A-ABR babies who also did not pass an OAE at that stage), g_or_f (id, name).
DROP PROCEDURE IF EXISTS procTechSummaryReport$$
CREATE PROCEDURE procTechSummaryReport(IN whereClause TEXT, IN GROUP_MODE TINYINT, IN GROUP_ID CHAR(36))
BEGIN
    CALL procRptSelectBabies(whereClause, NULL, GROUP_ID);
    CALL procRptGroupBabies(GROUP_MODE, GROUP_ID);
    DROP TEMPORARY TABLE IF EXISTS tmpRptTech;
    CREATE TEMPORARY TABLE tmpRptTech
    SELECT t.id, t.g_or_f_id, s.stage,
           SUM(tt.test_type IN ('DAF0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE59699')) AS oae,
           SUM(tt.test_type IN ('DAF0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE59604')) AS abr,
           COUNT(tt.ID) AS n,
           MAX(EXISTS (SELECT 1 FROM Event e2 JOIN Test t3 ON t3.event_id = e2.id
                        WHERE e2.baby_id = t.id AND e2.stage_code = s.stage
                          AND t3.test_type IN ('DAF0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE59699')
                          AND IFNULL(t3.result, '') <> 'FAD0BBBB-FA1C-4398-9230-045D3CE59601')) AS nonpass_oae
      FROM tmpRptBaby t
      CROSS JOIN (SELECT 'BBBBBBBB-FA1C-4398-9230-045D3CE59643' AS stage UNION ALL SELECT 'BBBBBBBB-FA1C-4398-9230-045D3CE59652') s
      LEFT JOIN Most_Conclusive_Result mc ON mc.baby_id = t.id AND mc.date_obsoleted IS NULL AND mc.for_stage_code = s.stage
      LEFT JOIN Test tt ON tt.ID = mc.test_id
     GROUP BY t.id, t.g_or_f_id, s.stage;
    SELECT x.g_or_f_id, COUNT(DISTINCT x.id) AS total_babies,
           SUM(x.stage LIKE '%9643' AND x.n = 0) AS inp_not_screened,
           SUM(x.stage LIKE '%9643' AND x.n > 0 AND x.oae = x.n) AS inp_oae,
           SUM(x.stage LIKE '%9643' AND x.n > 0 AND x.abr = x.n) AS inp_abr,
           SUM(x.stage LIKE '%9643' AND x.n > 0 AND x.oae < x.n AND x.abr < x.n) AS inp_mixed,
           SUM(x.stage LIKE '%9643' AND x.n > 0 AND x.abr = x.n AND x.nonpass_oae) AS inp_abr_nonpass_oae,
           SUM(x.stage LIKE '%9652' AND x.n = 0) AS outp_not_screened,
           SUM(x.stage LIKE '%9652' AND x.n > 0 AND x.oae = x.n) AS outp_oae,
           SUM(x.stage LIKE '%9652' AND x.n > 0 AND x.abr = x.n) AS outp_abr,
           SUM(x.stage LIKE '%9652' AND x.n > 0 AND x.oae < x.n AND x.abr < x.n) AS outp_mixed,
           SUM(x.stage LIKE '%9652' AND x.n > 0 AND x.abr = x.n AND x.nonpass_oae) AS outp_abr_nonpass_oae
      FROM tmpRptTech x
     GROUP BY x.g_or_f_id;
    CALL procRptGOrF('N');
END$$

-- procScreenerProfileReport: the screening results of the babies' tests at the facility (or the
-- group's facilities) per facility, screener, stage and result; INCLUDE_MODE 2 counts only the
-- most conclusive results. The launcher's clause ("where test_type ... AND ...") is on the tests
-- and the babies' views.
DROP PROCEDURE IF EXISTS procScreenerProfileReport$$
CREATE PROCEDURE procScreenerProfileReport(IN whereClause TEXT, IN INCLUDE_MODE TINYINT, IN g_or_f_id CHAR(36))
BEGIN
    DROP TEMPORARY TABLE IF EXISTS tmpRptTest;
    SET @ht_sql = CONCAT('CREATE TEMPORARY TABLE tmpRptTest SELECT DISTINCT vwTestListForBaby.test_id FROM vwTestListForBaby ',
        'JOIN vwBabyFullForFacility ON vwBabyFullForFacility.id = vwTestListForBaby.baby_id ',
        'LEFT JOIN vwMCRRpt ON vwMCRRpt.baby_id = vwBabyFullForFacility.id ',
        'LEFT JOIN vwBabyScreenedAtFacilityOrGroup ON vwBabyScreenedAtFacilityOrGroup.baby_id = vwBabyFullForFacility.id ',
        'LEFT JOIN vwBabyBornAtFacilityOrGroup ON vwBabyBornAtFacilityOrGroup.baby_id = vwBabyFullForFacility.id ',
        'LEFT JOIN vwRptContact ON vwRptContact.contact_baby_id = vwBabyFullForFacility.id ', IFNULL(whereClause, ''));
    PREPARE ht_stmt FROM @ht_sql;
    EXECUTE ht_stmt;
    DEALLOCATE PREPARE ht_stmt;
    SELECT IFNULL(f.party_name, 'Unknown') AS facility_name, l.screener_id, pf.FullName AS Tester_FullName, l.stage_code,
           l.test_result_desc AS Test_Result_desc, COUNT(*) AS Test_result_count
      FROM tmpRptTest t
      JOIN vwTestListForBaby l ON l.test_id = t.test_id
      LEFT JOIN Party f ON f.id = l.facility_id
      LEFT JOIN vwPersonFull pf ON pf.id = l.screener_id
     WHERE l.stage_code IN ('BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652')
       AND (g_or_f_id IS NULL OR l.facility_id = g_or_f_id
            OR l.facility_id IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = g_or_f_id))
       AND (IFNULL(INCLUDE_MODE, 1) <> 2
            OR l.test_id IN (SELECT mc.test_id FROM Most_Conclusive_Result mc WHERE mc.date_obsoleted IS NULL))
     GROUP BY f.party_name, l.screener_id, pf.FullName, l.stage_code, l.test_result_desc
     ORDER BY facility_name, Tester_FullName, l.screener_id, l.stage_code;
END$$

-- procMilestoneSumReport: for milestone only_milestone (1 screening, 2 identification of loss for
-- the babies not passing screening, 3 enrollment for the babies with a confirmed loss) per
-- facility: met (by milestoneN_age months), late, overdue (not yet, older), due_soon (not yet,
-- within a month of it), total. Deceased, refused and transferred babies are left out.
DROP PROCEDURE IF EXISTS procMilestoneSumReport$$
CREATE PROCEDURE procMilestoneSumReport(IN whereClause TEXT, IN milestone1_age TINYINT, IN milestone2_age TINYINT,
    IN milestone3_age TINYINT, IN report_mode TINYINT, IN only_milestone TINYINT, IN group_mode TINYINT, IN known_to_facility_id CHAR(36))
BEGIN
    DECLARE ms_age INT DEFAULT ELT(IFNULL(only_milestone, 1), IFNULL(milestone1_age, 1), IFNULL(milestone2_age, 3), IFNULL(milestone3_age, 6));
    CALL procRptSelectBabies(whereClause, NULL, known_to_facility_id);
    CALL procRptGroupBabies(group_mode, known_to_facility_id);
    SELECT x.g_or_f_id AS Facility_ID, IFNULL(only_milestone, 1) AS milestone, ms_age AS milestone_age,
           SUM(x.done_on IS NOT NULL AND x.done_on <= x.due_on) AS met,
           SUM(x.done_on IS NOT NULL AND x.done_on > x.due_on) AS late,
           SUM(x.done_on IS NULL AND NOW() > x.due_on) AS overdue,
           SUM(x.done_on IS NULL AND NOW() <= x.due_on AND NOW() > x.due_on - INTERVAL 1 MONTH) AS due_soon,
           COUNT(*) AS total
      FROM (SELECT t.id, t.g_or_f_id, b.birth_datetime + INTERVAL ms_age MONTH AS due_on,
                   CASE IFNULL(only_milestone, 1)
                        WHEN 1 THEN (SELECT MIN(l.test_date) FROM vwTestListForBaby l WHERE l.baby_id = t.id
                                      AND l.stage_code IN ('BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652'))
                        WHEN 2 THEN (SELECT MIN(IFNULL(hd.date_confirmed, hd.date_evaluated)) FROM Hearing_Disposition hd WHERE hd.baby_id = t.id)
                        ELSE (SELECT MIN(en.date_enrolled) FROM Enrollment en WHERE en.baby_id = t.id) END AS done_on
              FROM tmpRptBaby t JOIN Baby b ON b.id = t.id
             WHERE IFNULL(b.tracking_status, '') NOT IN ('AD105D1A-B10F-ACE0-0000-000000000002', 'AD105D1A-B10F-ACE0-0000-000000000003', 'AD105D1A-B10F-ACE0-0000-000000000004')
               AND (IFNULL(only_milestone, 1) = 1
                    OR (only_milestone = 2 AND NOT EXISTS (SELECT 1 FROM Baby_Classification bc WHERE bc.baby_id = t.id
                          AND bc.classf_code IN ('A1D54BAB-E500-0000-0000-00000000001A', 'A1D54BAB-E500-0000-0000-000000000061')))
                    OR (only_milestone = 3 AND EXISTS (SELECT 1 FROM vwRptHearingDisposition hd WHERE hd.baby_id = t.id
                          AND hd.confirmed = 'Y' AND hd.is_loss = 'Y')))) x
     GROUP BY x.g_or_f_id;
END$$

-- ---------------------------------------------------------------------------------------------
-- Lists the report screens load
-- ---------------------------------------------------------------------------------------------

-- The facilities, then the facility groups (named with a leading '*'): (id, party_name).
DROP PROCEDURE IF EXISTS procFacilityOrFacilityGroupList$$
CREATE PROCEDURE procFacilityOrFacilityGroupList()
BEGIN
    SELECT x.id, x.party_name
      FROM (SELECT f.id, f.party_name, 0 AS grp FROM Facility f WHERE IFNULL(f.deleted, 'N') <> 'Y' AND IFNULL(f.visibility, 1) <> 0
            UNION ALL
            SELECT g.id, CONCAT('* ', g.description), 1 FROM Facility_Group g WHERE g.date_obsoleted IS NULL) x
     ORDER BY x.grp, x.party_name;
END$$

-- The nursery levels, then the nursery groups (named with a leading '*'): (id, description).
DROP PROCEDURE IF EXISTS procNurseryOrNurseryGroupList$$
CREATE PROCEDURE procNurseryOrNurseryGroupList()
BEGIN
    SELECT x.id, x.description
      FROM (SELECT n.code AS id, n.description, 0 AS grp, n.list_order FROM Nursery_Level n WHERE n.date_obsoleted IS NULL
            UNION ALL
            SELECT g.id, CONCAT('* ', g.description), 1, 0 FROM Nursery_Group g WHERE g.date_obsoleted IS NULL) x
     ORDER BY x.grp, x.list_order, x.description;
END$$

-- The report list: one table per report category (lists, summaries, data, data cleaning), then
-- the saved user-defined reports (form 34): Report_Title, ReportID, Report_Category_Description.
DROP PROCEDURE IF EXISTS procReportCompleteList$$
CREATE PROCEDURE procReportCompleteList()
BEGIN
    DECLARE c INT DEFAULT 0;
    WHILE c <= 3 DO
        SELECT rc.Title AS Report_Title, rc.ReportID, rc.Description AS Report_Description,
               ELT(c + 1, 'Baby Lists', 'Summary Reports', 'Data Reports', 'Data Cleaning') AS Report_Category_Description
          FROM Reports_Config rc
         WHERE rc.date_obsoleted IS NULL AND IFNULL(rc.report_category, 0) = c
         ORDER BY rc.list_order;
        SET c = c + 1;
    END WHILE;
    SELECT IFNULL(fs.name, 'User Defined Report') AS Report_Title, fs.id AS ReportID, fs.name AS Report_Description,
           'User Defined Reports' AS Report_Category_Description
      FROM Form_Settings fs
     WHERE fs.form_id = 34
     ORDER BY fs.name;
END$$

-- ---------------------------------------------------------------------------------------------
-- User-defined report
-- ---------------------------------------------------------------------------------------------

-- procUserDefinedReport: Baby (one column colN per element of elementsselectedstr, a
-- comma-separated list of User_Defined_Report_Element ids, from its select_list; sortClause sorts
-- on colN), then ElementMetaData (the elements' descriptions, in column order).
-- selectfunctionstr (ASC/DESC per element: first or last of several) needs nothing here, each
-- element giving one value per baby.
DROP PROCEDURE IF EXISTS procUserDefinedReport$$
CREATE PROCEDURE procUserDefinedReport(IN whereClause TEXT, IN elementsselectedstr TEXT, IN sortClause TEXT, IN selectfunctionstr TEXT)
BEGIN
    DECLARE ids TEXT DEFAULT REPLACE(IFNULL(elementsselectedstr, ''), ' ', '');
    DECLARE n INT DEFAULT 0;
    DECLARE el VARCHAR(20);
    DECLARE expr VARCHAR(1024);
    DECLARE cols TEXT DEFAULT '';
    IF ids NOT REGEXP '^[0-9]+(,[0-9]+)*$' THEN
        SIGNAL SQLSTATE '45000' SET MYSQL_ERRNO = 52225, MESSAGE_TEXT = 'No report elements selected';
    END IF;
    DROP TEMPORARY TABLE IF EXISTS tmpRptElement;
    CREATE TEMPORARY TABLE tmpRptElement (col INT, id INT, description VARCHAR(255));
    WHILE n < 1 + LENGTH(ids) - LENGTH(REPLACE(ids, ',', '')) DO
        SET n = n + 1;
        SET el = SUBSTRING_INDEX(SUBSTRING_INDEX(ids, ',', n), ',', -1);
        SELECT e.select_list INTO expr FROM User_Defined_Report_Element e WHERE e.id = el;
        INSERT INTO tmpRptElement SELECT n, e.id, e.description FROM User_Defined_Report_Element e WHERE e.id = el;
        SET cols = CONCAT(cols, IF(n > 1, ', ', ''), IFNULL(expr, 'NULL'), ' AS col', n);
        SET expr = NULL;
    END WHILE;
    CALL procRptSelectBabies(whereClause, NULL, NULL);
    SET @ht_sql = CONCAT('SELECT ', cols, ' FROM tmpRptBaby t JOIN Baby b ON b.id = t.id ',
        'JOIN vwBabyListRow L ON L.baby_id = b.id LEFT JOIN vwRptContact c ON c.contact_baby_id = b.id ',
        'LEFT JOIN (SELECT hd.baby_id, MAX(dt.description) AS hearing_loss, MAX(hd.date_confirmed) AS date_confirmed ',
        'FROM vwRptHearingDisposition hd LEFT JOIN Disposition_Type dt ON dt.code = hd.disposition_type ',
        'WHERE hd.is_loss = ''Y'' GROUP BY hd.baby_id) h ON h.baby_id = b.id ',
        'ORDER BY ', IF(IFNULL(TRIM(sortClause), '') = '', 't.sort_order', CONCAT(sortClause, ', t.sort_order')));
    PREPARE ht_stmt FROM @ht_sql;
    EXECUTE ht_stmt;
    DEALLOCATE PREPARE ht_stmt;
    SELECT e.description FROM tmpRptElement e ORDER BY e.col;
END$$

-- ---------------------------------------------------------------------------------------------
-- Individual diagnostic report (DsIndividualDx)
-- ---------------------------------------------------------------------------------------------

-- procRptTestRows: the tests of the babies in tmpRptIdx of the given types (NULL: any) at the given
-- stages (NULL: any), in the InpResult/OutpResult/OAEResult/TymResult layout.
DROP PROCEDURE IF EXISTS procRptTestRows$$
CREATE PROCEDURE procRptTestRows(IN types TEXT, IN stages TEXT)
BEGIN
    SELECT l.baby_id, l.ear, CASE LEFT(l.ear, 1) WHEN 'L' THEN 'Left' WHEN 'R' THEN 'Right' WHEN 'S' THEN 'Soundfield' ELSE l.ear END AS ear_desc,
           DATE_FORMAT(l.test_date, '%m/%d/%Y') AS test_date, l.test_result_desc, l.test_type_desc, l.facility_name,
           pf.FullName AS Tester_FullName, t.tymp_probe_frequency, l.event_type, l.stage_code, l.test_type
      FROM tmpRptIdx x
      JOIN vwTestListForBaby l ON l.baby_id = x.id
      JOIN Test t ON t.ID = l.test_id
      LEFT JOIN vwPersonFull pf ON pf.id = l.screener_id
     WHERE (types IS NULL OR FIND_IN_SET(l.test_type, types) > 0)
       AND (stages IS NULL OR FIND_IN_SET(l.stage_code, stages) > 0)
     ORDER BY l.baby_id, l.test_date, l.ear;
END$$

-- procIndividualDxReport: the baby (or, with basket = 'Y', the babies in the user's basket):
-- BabyInfo, RiskIndicators, InpResult, OutpResult, DxABRResult, OAEResult, TymResult, BehavResult,
-- HearingLossResult, AmplificationResult, Classifications, Notes, EarlyIntervention,
-- RecommendedAction.
DROP PROCEDURE IF EXISTS procIndividualDxReport$$
CREATE PROCEDURE procIndividualDxReport(IN baby_id CHAR(36), IN facility_id CHAR(36), IN user_id CHAR(36), IN basket CHAR(1))
BEGIN
    DROP TEMPORARY TABLE IF EXISTS tmpRptIdx;
    CREATE TEMPORARY TABLE tmpRptIdx (id CHAR(36) PRIMARY KEY, n INT);
    IF basket = 'Y' THEN
        INSERT INTO tmpRptIdx SELECT bb.baby_id, ROW_NUMBER() OVER (ORDER BY b.last_name, b.first_name, bb.baby_id)
          FROM Baby_Basket bb JOIN Baby b ON b.id = bb.baby_id WHERE bb.ht_user_id = user_id;
    ELSE
        INSERT INTO tmpRptIdx VALUES (baby_id, 1);
    END IF;
    SELECT x.n AS BabyInfo_Id, r.last_name AS baby_last_name, r.first_name AS baby_first_name,
           DATE_FORMAT(r.birth_date, '%m/%d/%Y') AS birth_date, r.id AS baby_id, r.PC_id, r.PC_last_name, r.PC_first_name,
           r.PC_ph_number, r.PC_line_1, r.PC_line_2, r.PC_line_3, r.PC_city, r.PC_state, r.PC_zip, r.PC_language, r.Age_in_weeks,
           r.Physician_id, r.Physician_last_name, r.Physician_first_name, r.birth_facility_name, r.nursery,
           (SELECT GROUP_CONCAT(rc.description SEPARATOR ', ') FROM Person_Has_Race pr JOIN Race rc ON rc.code = pr.race_code
             WHERE pr.person_id = r.id) AS baby_race,
           b.total_days_in_any_nicu AS ICU_days, r.baby_tracking_status,
           IFNULL((SELECT m.IDNumber FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m
                    WHERE m.person_id = r.id AND m.facility_id = facility_id LIMIT 1), r.medical_id) AS IDNumber,
           b.brn,
           (SELECT crt.description FROM Contact_Role cr JOIN Contact_Role_Type crt ON crt.code = cr.contact_role_type
             WHERE cr.for_party_id = r.id AND cr.contact_id = r.PC_id AND cr.contact_role_type <> 'CAAABBBB-FA1C-4398-9230-045D3CE59657'
             LIMIT 1) AS relationship,
           (SELECT ph.ph_number FROM Phone_Number ph WHERE ph.party_id = r.Physician_id ORDER BY ph.change_datetime DESC LIMIT 1) AS Physician_ph_number,
           pa.line_1 AS Physician_line_1, pa.line_2 AS Physician_line_2, pa.line_3 AS Physician_line_3, pa.city AS Physician_city,
           pa.state AS Physician_state, pa.zip AS Physician_zip
      FROM tmpRptIdx x
      JOIN vwRptBabyInfo r ON r.id = x.id
      JOIN Baby b ON b.id = x.id
      LEFT JOIN Address pa ON pa.id = (SELECT a2.id FROM Address a2 WHERE a2.party_id = r.Physician_id ORDER BY a2.change_datetime DESC LIMIT 1)
     ORDER BY x.n;
    SELECT ri.baby_id, rr.indicator_id, i.label AS indicator_label, rr.result
      FROM tmpRptIdx x JOIN Risk_Indicators ri ON ri.baby_id = x.id
      JOIN Risk_Indicator_Result rr ON rr.indicators_id = ri.id
      JOIN Risk_Indicator i ON i.id = rr.indicator_id
     ORDER BY ri.baby_id, i.list_order;
    CALL procRptTestRows(NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59643');
    CALL procRptTestRows(NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59652');
    SELECT l.baby_id, l.ear, CASE LEFT(l.ear, 1) WHEN 'L' THEN 'Left' WHEN 'R' THEN 'Right' ELSE l.ear END AS ear_desc,
           CASE t.click_vs_tone WHEN 'C' THEN 'Click' WHEN 'T' THEN 'Tone' ELSE t.click_vs_tone END AS click_vs_tone_desc,
           CASE LEFT(t.conduction, 1) WHEN 'A' THEN 'Air' WHEN 'B' THEN 'Bone' ELSE t.conduction END AS conduction_desc,
           MAX(CASE WHEN fm.frequency = 250 THEN fm.db_level END) AS description_250,
           MAX(CASE WHEN fm.frequency = 500 THEN fm.db_level END) AS description_500,
           MAX(CASE WHEN fm.frequency = 1000 THEN fm.db_level END) AS description_1K,
           MAX(CASE WHEN fm.frequency = 2000 THEN fm.db_level END) AS description_2K,
           MAX(CASE WHEN fm.frequency = 4000 THEN fm.db_level END) AS description_4K,
           MAX(CASE WHEN fm.frequency_type = 'W' THEN fm.db_level END) AS description_waveV,
           DATE_FORMAT(l.test_date, '%m/%d/%Y') AS test_date, l.facility_name, pf.FullName AS Tester_FullName
      FROM tmpRptIdx x
      JOIN vwTestListForBaby l ON l.baby_id = x.id AND l.test_type = 'DAF0BBBB-FA1C-4398-9230-045D3CE59604'
      JOIN Test t ON t.ID = l.test_id
      LEFT JOIN Frequency_Measurement fm ON fm.test_id = t.ID
      LEFT JOIN vwPersonFull pf ON pf.id = l.screener_id
     GROUP BY l.test_id, l.baby_id, l.ear, t.click_vs_tone, t.conduction, t.wave_v, l.test_date, l.facility_name, pf.FullName
     ORDER BY l.baby_id, l.test_date;
    CALL procRptTestRows('DAF0BBBB-FA1C-4398-9230-045D3CE59601,DAF0BBBB-FA1C-4398-9230-045D3CE59602,DAF0BBBB-FA1C-4398-9230-045D3CE59699',
                         'BBBBBBBB-FA1C-4398-9230-045D3CE59655,BBBBBBBB-FA1C-4398-9230-045D3CE59665');
    CALL procRptTestRows('DAF0BBBB-FA1C-4398-9230-045D3CE59605', NULL);
    SELECT l.baby_id, l.ear, CASE LEFT(l.ear, 1) WHEN 'L' THEN 'Left' WHEN 'R' THEN 'Right' WHEN 'S' THEN 'Soundfield' ELSE l.ear END AS ear_desc,
           CASE LEFT(t.conduction, 1) WHEN 'A' THEN 'Air' WHEN 'B' THEN 'Bone' ELSE t.conduction END AS conduction_desc,
           l.test_type_desc,
           MAX(CASE WHEN fm.frequency = 500 THEN fm.db_level END) AS description_500,
           MAX(CASE WHEN fm.frequency = 1000 THEN fm.db_level END) AS description_1K,
           MAX(CASE WHEN fm.frequency = 2000 THEN fm.db_level END) AS description_2K,
           MAX(CASE WHEN fm.frequency = 3000 THEN fm.db_level END) AS description_3K,
           MAX(CASE WHEN fm.frequency = 4000 THEN fm.db_level END) AS description_4K,
           MAX(CASE WHEN fm.frequency = 6000 THEN fm.db_level END) AS description_6K,
           MAX(CASE WHEN fm.frequency = 8000 THEN fm.db_level END) AS description_8K,
           MAX(CASE WHEN fm.frequency_type = 'S' THEN fm.db_level END) AS description_SRT,
           MAX(CASE WHEN fm.frequency_type = 'D' THEN fm.percentage_correct END) AS description_SD,
           DATE_FORMAT(l.test_date, '%m/%d/%Y') AS test_date, l.facility_name, pf.FullName AS Tester_FullName
      FROM tmpRptIdx x
      JOIN vwTestListForBaby l ON l.baby_id = x.id
       AND l.test_type IN ('DAF0BBBB-FA1C-4398-9230-045D3CE59606', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960A',
                           'DAF0BBBB-FA1C-4398-9230-045D3CE5960B', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960C')
      JOIN Test t ON t.ID = l.test_id
      LEFT JOIN Frequency_Measurement fm ON fm.test_id = t.ID
      LEFT JOIN vwPersonFull pf ON pf.id = l.screener_id
     GROUP BY l.test_id, l.baby_id, l.ear, t.conduction, l.test_type_desc, l.test_date, l.facility_name, pf.FullName
     ORDER BY l.baby_id, l.test_date;
    SELECT hd.baby_id, hd.confirmed, hd.ear, dl.description AS Degree_of_Loss, dt.description AS Disposition_Type, hd.date_confirmed,
           DATE_FORMAT(hd.date_confirmed, '%m/%d/%Y') AS date_confirmed_str, pf.FullName AS audiologist
      FROM tmpRptIdx x JOIN Hearing_Disposition hd ON hd.baby_id = x.id
      LEFT JOIN Degree_Of_Loss dl ON dl.code = hd.degree_of_loss
      LEFT JOIN Disposition_Type dt ON dt.code = hd.disposition_type
      LEFT JOIN vwPersonFull pf ON pf.id = hd.confirmed_by_person_id
     ORDER BY hd.baby_id, hd.date_confirmed, hd.ear;
    SELECT a.baby_id, a.ear, CASE LEFT(a.ear, 1) WHEN 'L' THEN 'Left' WHEN 'R' THEN 'Right' WHEN 'B' THEN 'Both' ELSE a.ear END AS ear_desc,
           at.description AS type, ast.description AS style, DATE_FORMAT(a.date_fitted, '%m/%d/%Y') AS date_fitted, fp.party_name AS fitter_name
      FROM tmpRptIdx x JOIN Amplification a ON a.baby_id = x.id
      LEFT JOIN Amplification_Type at ON at.code = a.type
      LEFT JOIN Amplification_Style ast ON ast.code = a.style
      LEFT JOIN Party fp ON fp.id = a.fitter_id
     ORDER BY a.baby_id, a.date_fitted;
    SELECT x.n AS BabyInfo_Id, bc.baby_id, c.label, s.stage_code
      FROM tmpRptIdx x JOIN Baby_Classification bc ON bc.baby_id = x.id
      JOIN HTClassification c ON c.code = bc.classf_code
      LEFT JOIN Classification_Is_For_Stage s ON s.classf_code = bc.classf_code
     ORDER BY x.n, c.list_order;
    SELECT n.id, n.obj_id AS baby_id, n.property_name, n.value, DATE_FORMAT(n.date_created, '%m/%d/%Y') AS date_created, n.change_datetime
      FROM tmpRptIdx x JOIN vwBabyNotes n ON n.obj_id = x.id
     ORDER BY n.obj_id, n.date_created;
    SELECT en.id, en.baby_id, en.with_party_id, en.date_enrolled, en.service, en.activities, en.status, en.status_date,
           en.change_datetime, en.change_user_id, p.party_name AS EnrolledWithName, es.description AS StatusDesc,
           st.description AS ServiceDesc, IFNULL(en.age_at_enrollment, funcRptAgeMonths(b.birth_datetime, en.date_enrolled)) AS Age_At_Enrollment,
           en.private_fund
      FROM tmpRptIdx x JOIN Enrollment en ON en.baby_id = x.id JOIN Baby b ON b.id = en.baby_id
      LEFT JOIN Party p ON p.id = en.with_party_id
      LEFT JOIN Enrollment_Status es ON es.code = en.status
      LEFT JOIN Service_Type st ON st.code = en.service
     ORDER BY en.baby_id, en.date_enrolled;
    SELECT rp.is_person AS is_Person, ra.resp_person_id, rpp.first_name AS resp_person_FName, rpp.last_name AS resp_person_LName,
           rp.party_name AS resp_person_name, mp.first_name AS med_person_FName, mp.last_name AS med_person_LName,
           mpa.party_name AS med_person_name, ra.id AS recom_id, ra.medical_person_id AS med_person_id, ra.baby_id,
           ra.date_confirmed AS confirm_date, ra.date_recommended AS recom_date, ra.type AS action_type_code,
           ra.action_description AS description, LEFT(ra.action_description, 100) AS shortNotes,
           ra.target_dy, ra.target_mo, ra.target_yr, ra.date_status_changed, ra.change_datetime, ra.change_user_id,
           CONCAT_WS('/', ra.target_mo, ra.target_dy, ra.target_yr) AS target_date_str, ra.status AS status_code,
           rs.description AS status, act.description AS action_type,
           CONCAT(IFNULL(b.last_name, ''), ', ', IFNULL(b.first_name, '')) AS baby_name
      FROM tmpRptIdx x JOIN Recommended_Action ra ON ra.baby_id = x.id JOIN Baby b ON b.id = ra.baby_id
      LEFT JOIN Party rp ON rp.id = IFNULL(ra.resp_person_id, ra.resp_party_id)
      LEFT JOIN Person rpp ON rpp.id = ra.resp_person_id
      LEFT JOIN Person mp ON mp.id = ra.medical_person_id
      LEFT JOIN Party mpa ON mpa.id = ra.medical_person_id
      LEFT JOIN Recommendation_Status rs ON rs.code = ra.status
      LEFT JOIN Action_Type act ON act.code = ra.type
     ORDER BY ra.baby_id, ra.date_recommended;
END$$

-- ---------------------------------------------------------------------------------------------
-- CDC report data
-- ---------------------------------------------------------------------------------------------

-- procCDCSelectBabies: the babies of the CDC report into tmpCDCBaby: born between the dates, known
-- to the facility or group (or to homebirth_gorf_id for home births), whoever the user ht_user_id
-- (the report's babies go to that user's basket from the report); with per-baby facts (FullName, pass date, first screening, normal hearing,
-- hearing loss identified, enrollments, Part C's by an Early Intervention row and the others' by another
-- row, neither Referred nor Declined) and the hearing loss ears (tmpCDCEar: the latest confirmed
-- loss per ear, a fluctuating conductive loss counted as conductive when IncludeFluctuating = 'Y').
DROP PROCEDURE IF EXISTS procCDCSelectBabies$$
CREATE PROCEDURE procCDCSelectBabies(IN start_date DATETIME, IN end_date DATETIME, IN g_or_f_id CHAR(36),
    IN IncludeFluctuating CHAR(1), IN ht_user_id CHAR(36), IN homebirth_gorf_id CHAR(36))
BEGIN
    DROP TEMPORARY TABLE IF EXISTS tmpCDCBaby, tmpCDCEar;
    CREATE TEMPORARY TABLE tmpCDCBaby (PRIMARY KEY (id))
    SELECT b.id, CONCAT(IFNULL(b.last_name, ''), ', ', IFNULL(b.first_name, '')) AS FullName, b.birth_datetime, b.gender,
           b.tracking_status,
           (SELECT MIN(l.test_date) FROM vwTestListForBaby l WHERE l.baby_id = b.id
             AND l.stage_code IN ('BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652')) AS screened_on,
           (SELECT MIN(l.test_date) FROM vwMCRRpt m JOIN vwTestListForBaby l ON l.baby_id = m.baby_id
             WHERE m.baby_id = b.id AND EXISTS (SELECT 1 FROM Baby_Classification bc WHERE bc.baby_id = b.id
                   AND bc.classf_code IN ('A1D54BAB-E500-0000-0000-00000000001A', 'A1D54BAB-E500-0000-0000-000000000061'))) AS passed_on,
           (SELECT MIN(IFNULL(hd.date_confirmed, hd.date_evaluated)) FROM vwRptHearingDisposition hd
             WHERE hd.baby_id = b.id AND hd.is_loss = 'N') AS normal_on,
           (SELECT MIN(IFNULL(hd.date_confirmed, hd.date_evaluated)) FROM vwRptHearingDisposition hd
             WHERE hd.baby_id = b.id AND hd.is_loss = 'Y' AND hd.confirmed = 'Y'
               AND (IncludeFluctuating = 'Y' OR hd.disposition_type <> '0DD0BBBB-FA1C-4398-9230-045D3CE59601')) AS loss_on,
           (SELECT MIN(en.date_enrolled) FROM Enrollment en WHERE en.baby_id = b.id
             AND en.service = 'C3F9A070-C8F9-5F92-914F-8FF7DD619865'
             AND IFNULL(en.status, '') NOT IN ('1EAF4ACF-A618-5EB6-86BB-A8521D8038F6', '29573DC3-3A56-52E7-80E1-7589731BBE16')) AS partc_on,
           (SELECT MIN(en.date_enrolled) FROM Enrollment en WHERE en.baby_id = b.id
             AND IFNULL(en.service, '') <> 'C3F9A070-C8F9-5F92-914F-8FF7DD619865'
             AND IFNULL(en.status, '') NOT IN ('1EAF4ACF-A618-5EB6-86BB-A8521D8038F6', '29573DC3-3A56-52E7-80E1-7589731BBE16')) AS nonpartc_on,
           (SELECT cr.contact_id FROM Contact_Role cr WHERE cr.for_party_id = b.id
             AND cr.contact_role_type = 'CAAABBBB-FA1C-4398-9230-045D3CE59642' LIMIT 1) AS mother_id
      FROM Baby b
     WHERE IFNULL(b.deleted, 'N') <> 'Y'
       AND b.birth_datetime >= start_date AND b.birth_datetime < DATE(end_date) + INTERVAL 1 DAY
       AND (b.id IN (SELECT k.party_id FROM vwPartyInFacilityOrGroup k WHERE k.g_or_f_id = g_or_f_id)
            OR (homebirth_gorf_id IS NOT NULL AND b.id IN (SELECT k.party_id FROM vwPartyInFacilityOrGroup k WHERE k.g_or_f_id = homebirth_gorf_id)));
    CREATE TEMPORARY TABLE tmpCDCEar
    SELECT hd.baby_id, LEFT(IFNULL(hd.ear, ''), 1) AS ear,
           IF(hd.disposition_type = '0DD0BBBB-FA1C-4398-9230-045D3CE59601', '0DD0BBBB-FA1C-4398-9230-045D3CE59604', hd.disposition_type) AS type,
           hd.degree_of_loss AS degree
      FROM vwRptHearingDisposition hd
      JOIN tmpCDCBaby t ON t.id = hd.baby_id
     WHERE hd.confirmed = 'Y' AND hd.is_loss = 'Y'
       AND (IncludeFluctuating = 'Y' OR hd.disposition_type <> '0DD0BBBB-FA1C-4398-9230-045D3CE59601')
       AND hd.id = (SELECT h2.id FROM Hearing_Disposition h2 WHERE h2.baby_id = hd.baby_id AND h2.confirmed = 'Y'
                     AND LEFT(IFNULL(h2.ear, ''), 1) = LEFT(IFNULL(hd.ear, ''), 1)
                     ORDER BY IFNULL(h2.date_confirmed, h2.date_evaluated) DESC, h2.id LIMIT 1);
END$$

-- procCDCHearingLossType: HLP2 (id, FullName: the babies with a typed hearing loss), Babies_With_Hearing_Loss,
-- Babies_In_Report, Ears_With_Unknown_Type (one total each), then Hearing_Loss_Counts
-- (ear, laterality, type, degree, n) for every combination of ear (Left, Right, NA), laterality
-- (Unilateral, Bilateral, Unknown), disposition type and degree: the ears counted, a loss in both
-- ears being Bilateral (ear NA), in one ear Unilateral, in an unknown ear Unknown (ear NA).
DROP PROCEDURE IF EXISTS procCDCHearingLossType$$
CREATE PROCEDURE procCDCHearingLossType(IN start_date DATETIME, IN end_date DATETIME, IN g_or_f_id CHAR(36),
    IN IncludeFluctuating CHAR(1), IN ht_user_id CHAR(36), IN homebirth_gorf_id CHAR(36))
BEGIN
    CALL procCDCSelectBabies(start_date, end_date, g_or_f_id, IncludeFluctuating, ht_user_id, homebirth_gorf_id);
    DROP TEMPORARY TABLE IF EXISTS tmpCDCLat, tmpCDCEarCopy;
    CREATE TEMPORARY TABLE tmpCDCEarCopy SELECT * FROM tmpCDCEar;
    CREATE TEMPORARY TABLE tmpCDCLat
    SELECT e.baby_id, e.type, e.degree,
           CASE WHEN e.ear NOT IN ('L', 'R') THEN 'Unknown'
                WHEN (SELECT COUNT(DISTINCT e2.ear) FROM tmpCDCEarCopy e2 WHERE e2.baby_id = e.baby_id AND e2.ear IN ('L', 'R')) = 2 THEN 'Bilateral'
                ELSE 'Unilateral' END AS laterality,
           CASE WHEN e.ear = 'L' THEN 'Left' WHEN e.ear = 'R' THEN 'Right' ELSE 'NA' END AS ear_name
      FROM tmpCDCEar e;
    UPDATE tmpCDCLat SET ear_name = 'NA' WHERE laterality <> 'Unilateral';
    DROP TEMPORARY TABLE tmpCDCEarCopy;
    SELECT t.id, t.FullName FROM tmpCDCBaby t
     WHERE t.id IN (SELECT e.baby_id FROM tmpCDCEar e
                     WHERE e.type IN ('0DD0BBBB-FA1C-4398-9230-045D3CE59605', '0DD0BBBB-FA1C-4398-9230-045D3CE59604', '0DD0BBBB-FA1C-4398-9230-045D3CE59602'))
     ORDER BY t.FullName;
    SELECT COUNT(DISTINCT l.baby_id) AS Total_Babies_With_Hearing_Loss FROM tmpCDCLat l;
    SELECT COUNT(*) AS Total_Babies_In_Report FROM tmpCDCBaby;
    SELECT COUNT(*) AS Total_Ears_With_Unknown_Type FROM tmpCDCEar e
     WHERE e.type IS NULL OR e.type IN ('0DD0BBBB-FA1C-4398-9230-045D3CE59606', '0DD0BBBB-FA1C-4398-9230-045D3CE59607', '0DD0BBBB-FA1C-4398-9230-045D3CE59609');
    SELECT ea.ear, la.laterality, CAST(dt.code AS CHAR(36)) AS type, CAST(dg.code AS CHAR(36)) AS degree,
           (SELECT COUNT(*) FROM tmpCDCLat l WHERE l.ear_name = ea.ear AND l.laterality = la.laterality
             AND l.type = dt.code AND l.degree = dg.code) AS n
      FROM (SELECT 'Left' AS ear, 1 AS o UNION ALL SELECT 'Right', 2 UNION ALL SELECT 'NA', 3) ea
      CROSS JOIN (SELECT 'Unilateral' AS laterality, 1 AS o UNION ALL SELECT 'Bilateral', 2 UNION ALL SELECT 'Unknown', 3) la
      CROSS JOIN Disposition_Type dt
      CROSS JOIN (SELECT d.code FROM Degree_Of_Loss d UNION SELECT '00DABBBB-FA1C-4398-9230-045D3CE5961A') dg
     ORDER BY la.o, ea.o, dt.list_order, dg.code;
END$$

-- procCDCDataForExport: procCDCDataForExport (N, report_item, report_section: the counts of the
-- report's sections; 4 is the babies not screened), LtFUList (id, FullName, clue: lost to follow-up
-- after not passing), HLP1 (id, FullName: the babies with a confirmed loss), categorized (id and the
-- section of each baby per browse column: a baby not passing has its diagnosis in 30 normal hearing,
-- 40 loss, 51 in process or 52 lost; a baby that passed and has a loss is in 500; a baby enrolled
-- in Part C is in 206 with a loss, in einohl 650 without; a baby not screened is in alltnp 4, the
-- column the Not Screened count lists).
DROP PROCEDURE IF EXISTS procCDCDataForExport$$
CREATE PROCEDURE procCDCDataForExport(IN start_date DATETIME, IN end_date DATETIME, IN g_or_f_id CHAR(36),
    IN IncludeFluctuating CHAR(1), IN ht_user_id CHAR(36), IN stateabbr VARCHAR(20), IN statename VARCHAR(20),
    IN homebirth_gorf_id CHAR(36))
BEGIN
    CALL procCDCSelectBabies(start_date, end_date, g_or_f_id, IncludeFluctuating, ht_user_id, homebirth_gorf_id);
    DROP TEMPORARY TABLE IF EXISTS tmpCDCCat;
    CREATE TEMPORARY TABLE tmpCDCCat
    SELECT t.id, t.FullName,
           CASE WHEN t.tracking_status = 'AD105D1A-B10F-ACE0-0000-000000000004' THEN 2
                WHEN t.screened_on IS NULL THEN 4
                WHEN t.passed_on IS NOT NULL THEN 5 ELSE 6 END AS scr_section,
           IF(t.screened_on IS NULL, 4, NULL) AS alltnp,
           CASE WHEN t.passed_on IS NOT NULL OR t.screened_on IS NULL THEN NULL
                WHEN t.loss_on IS NOT NULL THEN 40
                WHEN t.normal_on IS NOT NULL THEN 30
                WHEN t.tracking_status = 'AD105D1A-B10F-ACE0-0000-000000000005' THEN 52
                ELSE 51 END AS dx_report_section,
           IF(t.loss_on IS NOT NULL AND (EXISTS (SELECT 1 FROM Recommended_Action ra WHERE ra.baby_id = t.id
                AND ra.type = '00C0BBBB-FA1C-4398-9230-045D3CE59602') OR EXISTS (SELECT 1 FROM Enrollment en
                WHERE en.baby_id = t.id AND en.service = 'C3F9A070-C8F9-5F92-914F-8FF7DD619865')), 100, NULL) AS eiref_report_section,
           IF(t.partc_on IS NOT NULL AND t.loss_on IS NOT NULL, 206, NULL) AS ei_report_section,
           CAST(NULL AS SIGNED) AS eirec_report_section,
           IF(t.passed_on IS NOT NULL AND t.loss_on IS NOT NULL, 500, NULL) AS hlpass_report_section,
           CAST(NULL AS SIGNED) AS eipass_report_section,
           IF(t.partc_on IS NOT NULL AND t.loss_on IS NULL, 650, NULL) AS einohl_report_section
      FROM tmpCDCBaby t;
    SELECT COUNT(*) AS N, 'Total Occurrent Births' AS report_item, 1 AS report_section FROM tmpCDCBaby
    UNION ALL SELECT IFNULL(SUM(c.scr_section = 2), 0), 'Deceased', 2 FROM tmpCDCCat c
    UNION ALL SELECT (SELECT COUNT(*) FROM tmpCDCBaby t WHERE t.screened_on IS NOT NULL), 'Screened', 3
    UNION ALL SELECT (SELECT COUNT(*) FROM tmpCDCBaby t WHERE t.screened_on IS NULL), 'Not Screened', 4
    UNION ALL SELECT (SELECT COUNT(*) FROM tmpCDCBaby t WHERE t.passed_on IS NOT NULL), 'Pass', 5
    UNION ALL SELECT (SELECT COUNT(*) FROM tmpCDCBaby t WHERE t.screened_on IS NOT NULL AND t.passed_on IS NULL), 'Not Pass', 6
    UNION ALL SELECT IFNULL(SUM(c.dx_report_section = 30), 0), 'Normal Hearing', 30 FROM tmpCDCCat c
    UNION ALL SELECT IFNULL(SUM(c.dx_report_section = 40), 0), 'Hearing Loss', 40 FROM tmpCDCCat c
    UNION ALL SELECT IFNULL(SUM(c.dx_report_section = 51), 0), 'Diagnosis in Process', 51 FROM tmpCDCCat c
    UNION ALL SELECT IFNULL(SUM(c.dx_report_section = 52), 0), 'Lost to Follow-up / Unable to Contact', 52 FROM tmpCDCCat c
    UNION ALL SELECT IFNULL(SUM(c.hlpass_report_section = 500), 0), 'Hearing Loss after Passing', 500 FROM tmpCDCCat c
    UNION ALL SELECT IFNULL(SUM(c.eiref_report_section = 100), 0), 'Referred to Part C Early Intervention', 100 FROM tmpCDCCat c
    UNION ALL SELECT IFNULL(SUM(c.ei_report_section = 206), 0), 'Enrolled in Part C Early Intervention', 206 FROM tmpCDCCat c
    UNION ALL SELECT IFNULL(SUM(c.einohl_report_section = 650), 0), 'Enrolled in Part C Early Intervention without Hearing Loss', 650 FROM tmpCDCCat c;
    SELECT t.id, t.FullName,
           IF(t.tracking_status = 'AD105D1A-B10F-ACE0-0000-000000000005', 'Lost to follow-up', 'No diagnosis after not passing') AS clue
      FROM tmpCDCBaby t
     WHERE t.screened_on IS NOT NULL AND t.passed_on IS NULL AND t.normal_on IS NULL AND t.loss_on IS NULL
       AND IFNULL(t.tracking_status, '') <> 'AD105D1A-B10F-ACE0-0000-000000000004'
     ORDER BY t.FullName;
    SELECT t.id, t.FullName FROM tmpCDCBaby t WHERE t.loss_on IS NOT NULL ORDER BY t.FullName;
    SELECT c.id, c.FullName, c.scr_section, c.alltnp, c.dx_report_section, c.eiref_report_section, c.ei_report_section,
           c.eirec_report_section, c.hlpass_report_section, c.eipass_report_section, c.einohl_report_section
      FROM tmpCDCCat c ORDER BY c.FullName;
END$$

-- procCDCDemographicsData: for each of the 13 columns of the Demographics table (births, pass
-- before 1 month, not pass before 1 month, not pass at 1-3 months, normal hearing before 3 months
-- and at 3-6, loss identified before 3 months and at 3-6, Part C and other early intervention
-- before 6 months of the babies with a loss, not screened, lost to follow-up, deceased), after
-- three sets framing the report (births, dates, facility), seven result sets (label, count,
-- code): all, sex, maternal age, mother's education, maternal ethnicity, maternal race, maternal
-- language; every category is listed, in the same order for each column.
DROP PROCEDURE IF EXISTS procCDCDemographicsData$$
CREATE PROCEDURE procCDCDemographicsData(IN start_date DATETIME, IN end_date DATETIME, IN g_or_f_id CHAR(36),
    IN IncludeFluctuating CHAR(1), IN ht_user_id CHAR(36), IN homebirth_gorf_id CHAR(36))
BEGIN
    DECLARE col INT DEFAULT 1;
    DECLARE attr INT;
    CALL procCDCSelectBabies(start_date, end_date, g_or_f_id, IncludeFluctuating, ht_user_id, homebirth_gorf_id);
    DROP TEMPORARY TABLE IF EXISTS tmpCDCDemo, tmpCDCCol;
    CREATE TEMPORARY TABLE tmpCDCDemo
    SELECT t.id, t.birth_datetime, t.screened_on, t.passed_on, t.normal_on, t.loss_on, t.partc_on, t.nonpartc_on, t.tracking_status,
           CASE WHEN t.gender IN ('M', 'F') THEN t.gender ELSE 'U' END AS sex,
           CASE WHEN m.birthdate_yr IS NULL THEN 7
                WHEN YEAR(t.birth_datetime) - m.birthdate_yr < 20 THEN 1
                WHEN YEAR(t.birth_datetime) - m.birthdate_yr < 25 THEN 2
                WHEN YEAR(t.birth_datetime) - m.birthdate_yr < 30 THEN 3
                WHEN YEAR(t.birth_datetime) - m.birthdate_yr < 35 THEN 4
                WHEN YEAR(t.birth_datetime) - m.birthdate_yr < 40 THEN 5 ELSE 6 END AS age_band,
           m.education_level AS education,
           (SELECT pe.ethnicity_code FROM Person_Has_Ethnicity pe WHERE pe.person_id = t.mother_id LIMIT 1) AS ethnicity,
           (SELECT pr.race_code FROM Person_Has_Race pr WHERE pr.person_id = t.mother_id LIMIT 1) AS race,
           m.preferred_language_code AS language
      FROM tmpCDCBaby t LEFT JOIN Person m ON m.id = t.mother_id;
    CREATE TEMPORARY TABLE tmpCDCCol (id CHAR(36), sex CHAR(1), age_band INT, education CHAR(36), ethnicity CHAR(36), race CHAR(36), language CHAR(36));
    -- The report's frame first: the births, the dates, the facility or group.
    SELECT COUNT(*) AS Total_Occurrent_Births FROM tmpCDCDemo;
    SELECT start_date, end_date;
    SELECT n.id, n.party_name FROM vwFacilityNameOrGroupName n WHERE n.id = g_or_f_id;
    WHILE col <= 13 DO
        DELETE FROM tmpCDCCol;
        INSERT INTO tmpCDCCol
        SELECT d.id, d.sex, d.age_band, d.education, d.ethnicity, d.race, d.language FROM tmpCDCDemo d
         WHERE CASE col
               WHEN 1 THEN TRUE
               WHEN 2 THEN d.passed_on < d.birth_datetime + INTERVAL 1 MONTH
               WHEN 3 THEN d.screened_on < d.birth_datetime + INTERVAL 1 MONTH AND NOT IFNULL(d.passed_on < d.birth_datetime + INTERVAL 1 MONTH, FALSE)
               WHEN 4 THEN d.screened_on >= d.birth_datetime + INTERVAL 1 MONTH AND d.screened_on < d.birth_datetime + INTERVAL 3 MONTH AND d.passed_on IS NULL
               WHEN 5 THEN d.normal_on < d.birth_datetime + INTERVAL 3 MONTH
               WHEN 6 THEN d.normal_on >= d.birth_datetime + INTERVAL 3 MONTH AND d.normal_on < d.birth_datetime + INTERVAL 6 MONTH
               WHEN 7 THEN d.loss_on < d.birth_datetime + INTERVAL 3 MONTH
               WHEN 8 THEN d.loss_on >= d.birth_datetime + INTERVAL 3 MONTH AND d.loss_on < d.birth_datetime + INTERVAL 6 MONTH
               WHEN 9 THEN d.partc_on < d.birth_datetime + INTERVAL 6 MONTH AND d.loss_on IS NOT NULL
               WHEN 10 THEN d.nonpartc_on < d.birth_datetime + INTERVAL 6 MONTH AND d.loss_on IS NOT NULL
               WHEN 11 THEN d.screened_on IS NULL
               WHEN 12 THEN d.tracking_status = 'AD105D1A-B10F-ACE0-0000-000000000005'
               ELSE d.tracking_status = 'AD105D1A-B10F-ACE0-0000-000000000004' END;
        SELECT 'Total' AS label, COUNT(*) AS count, CAST(NULL AS CHAR(36)) AS code FROM tmpCDCCol;
        SELECT s.label, (SELECT COUNT(*) FROM tmpCDCCol c WHERE c.sex = s.sex) AS count, CAST(NULL AS CHAR(36)) AS code
          FROM (SELECT 'Male' AS label, 'M' AS sex, 1 AS o UNION ALL SELECT 'Female', 'F', 2 UNION ALL SELECT 'Unknown', 'U', 3) s ORDER BY s.o;
        SELECT a.label, (SELECT COUNT(*) FROM tmpCDCCol c WHERE c.age_band = a.o) AS count, CAST(NULL AS CHAR(36)) AS code
          FROM (SELECT 'Under 20' AS label, 1 AS o UNION ALL SELECT '20-24', 2 UNION ALL SELECT '25-29', 3 UNION ALL SELECT '30-34', 4
                UNION ALL SELECT '35-39', 5 UNION ALL SELECT '40 and over', 6 UNION ALL SELECT 'Unknown', 7) a ORDER BY a.o;
        SELECT x.label, (SELECT COUNT(*) FROM tmpCDCCol c WHERE c.education <=> x.code) AS count, x.code
          FROM (SELECT e.description AS label, e.code, 0 AS o FROM Education e UNION ALL SELECT 'Unknown', NULL, 1) x ORDER BY x.o, x.label;
        SELECT x.label, (SELECT COUNT(*) FROM tmpCDCCol c WHERE c.ethnicity <=> x.code) AS count, x.code
          FROM (SELECT e.description AS label, e.code, 0 AS o FROM Ethnicity e UNION ALL SELECT 'Unknown', NULL, 1) x ORDER BY x.o, x.label;
        SELECT x.label, (SELECT COUNT(*) FROM tmpCDCCol c WHERE c.race <=> x.code) AS count, x.code
          FROM (SELECT e.description AS label, e.code, 0 AS o FROM Race e UNION ALL SELECT 'Unknown', NULL, 1) x ORDER BY x.o, x.label;
        SELECT x.label, (SELECT COUNT(*) FROM tmpCDCCol c WHERE c.language <=> x.code) AS count, x.code
          FROM (SELECT e.description AS label, e.code, 0 AS o FROM World_Language e UNION ALL SELECT 'Unknown', NULL, 1) x ORDER BY x.o, x.label;
        SET col = col + 1;
    END WHILE;
END$$

DELIMITER ;
