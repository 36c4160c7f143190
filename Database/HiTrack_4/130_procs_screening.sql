-- Procedures for screening, diagnostics, classification and tracking (003 DacEventTestFreq,
-- DacAudiogram, DacAudiogramConsistsOfTests, DacFrequencyMeasurement, DacAmplification,
-- DacHearingDisposition, DacMostCResults, DacBabyTransitions, DacBabyClassf, DacEnrollment,
-- DacRecomAction, DacRiskEvaluations, DacRiskIndicator, DacRiskIndicatorGroup,
-- DacRiskIndicatorResult, EventTestFreq, MostConclusiveResults, BabyTransitions, RiskIndicators,
-- RecomAction; 006 ReportDataSet DDLs).
-- Parameters are named as the callers' SqlParameters without '@'; columns are written with their
-- table alias, since a parameter wins over a column of the same name.
--
-- The protocol engine: a baby's most conclusive results (Most_Conclusive_Result, one per ear and
-- stage, chosen by 003 MostConclusiveResults with the Test_Result_Ranking_Rule factors below) decide
-- which automatic State_Transitions qualify. State_Transition.auto_condition names the rule a
-- transition waits for, State_Transition.auto_stage the EHDI stage whose results it reads:
--   PASS     both ears have a result for the stage and both are Pass
--   REFER    both ears have a result for the stage and one is not Pass
--   ONE_EAR  only one ear has a result for the stage
--   MISSED   the baby was discharged (Baby.baby_discharge is past)
-- A transition whose transition_action is 'A' is automatic (taken by BabyTransitions.AutoTransition
-- when it qualifies); one with a condition and another action is manual and only Suggested.

-- Columns the procedures need that the tables lack.
ALTER TABLE `State_Transition` ADD COLUMN IF NOT EXISTS `auto_condition` VARCHAR(20) NULL;
ALTER TABLE `State_Transition` ADD COLUMN IF NOT EXISTS `auto_stage` CHAR(36) NULL;
ALTER TABLE `EHDI_Stage` ADD COLUMN IF NOT EXISTS `classification_sql` VARCHAR(100) NULL;
ALTER TABLE `Baby_Computed_Data` ADD COLUMN IF NOT EXISTS `stage1_L_test_id` CHAR(36) NULL;
ALTER TABLE `Baby_Computed_Data` ADD COLUMN IF NOT EXISTS `stage1_R_test_id` CHAR(36) NULL;
ALTER TABLE `Baby_Computed_Data` ADD COLUMN IF NOT EXISTS `stage2_L_test_id` CHAR(36) NULL;
ALTER TABLE `Baby_Computed_Data` ADD COLUMN IF NOT EXISTS `stage2_R_test_id` CHAR(36) NULL;
ALTER TABLE `Baby_Computed_Data` ADD COLUMN IF NOT EXISTS `stage3_L_test_id` CHAR(36) NULL;
ALTER TABLE `Baby_Computed_Data` ADD COLUMN IF NOT EXISTS `stage3_R_test_id` CHAR(36) NULL;
ALTER TABLE `Baby_Computed_Data` ADD COLUMN IF NOT EXISTS `hd_left_id` CHAR(36) NULL;
ALTER TABLE `Baby_Computed_Data` ADD COLUMN IF NOT EXISTS `hd_right_id` CHAR(36) NULL;
ALTER TABLE `Baby_Computed_Data` ADD COLUMN IF NOT EXISTS `hd_sf_id` CHAR(36) NULL;
ALTER TABLE `Baby_Computed_Data` ADD COLUMN IF NOT EXISTS `hd_left_first` CHAR(36) NULL;
ALTER TABLE `Baby_Computed_Data` ADD COLUMN IF NOT EXISTS `hd_right_first` CHAR(36) NULL;

-- Seed rows the procedures need.

-- Ranking factors of the most conclusive result methods (highest factor wins). An ear method picks
-- the best result of the ear (Pass over Refer over Could Not Test over Invalid; with the preset
-- "Ranked by AABR First then Result" an AABR result over any OAE result); a head method picks,
-- from the two ear results, the worst one (Refer over Could Not Test over Invalid over Pass).
INSERT IGNORE INTO `Test_Result_Ranking_Rule` (`id`, `method_id`, `test_type_code`, `test_result_code`, `factor`, `change_datetime`, `change_user_id`)
SELECT UPPER(CONCAT_WS('-', SUBSTR(h, 1, 8), SUBSTR(h, 9, 4), SUBSTR(h, 13, 4), SUBSTR(h, 17, 4), SUBSTR(h, 21, 12))),
       x.method_id, x.type_code, x.result_code, x.factor, '2026-01-01 00:00:00', 'admin'
FROM (SELECT MD5(CONCAT(m.id, tt.code, tr.code)) AS h, m.id AS method_id, tt.code AS type_code, tr.code AS result_code,
             CASE WHEN m.ears_to_consider = 'B' THEN
                       CASE tr.code WHEN 'FAD0BBBB-FA1C-4398-9230-045D3CE59602' THEN 40 WHEN 'FAD0BBBB-FA1C-4398-9230-045D3CE59604' THEN 30
                                    WHEN 'FAD0BBBB-FA1C-4398-9230-045D3CE59603' THEN 20 ELSE 10 END
                  ELSE
                       CASE tr.code WHEN 'FAD0BBBB-FA1C-4398-9230-045D3CE59601' THEN 40 WHEN 'FAD0BBBB-FA1C-4398-9230-045D3CE59602' THEN 30
                                    WHEN 'FAD0BBBB-FA1C-4398-9230-045D3CE59604' THEN 20 ELSE 10 END
                       + CASE WHEN m.preset_id = 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC01' AND tt.code = 'DAF0BBBB-FA1C-4398-9230-045D3CE59603' THEN 40 ELSE 0 END
             END AS factor
      FROM Result_Computation_Method m
      JOIN Test_Type tt ON tt.code IN ('DAF0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE59602',
                                       'DAF0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE59699')
      JOIN Test_Result tr ON tr.code IN ('FAD0BBBB-FA1C-4398-9230-045D3CE59601', 'FAD0BBBB-FA1C-4398-9230-045D3CE59602',
                                         'FAD0BBBB-FA1C-4398-9230-045D3CE59603', 'FAD0BBBB-FA1C-4398-9230-045D3CE59604')
      WHERE m.preset_id IS NOT NULL) x;

-- Screening transitions that follow the most conclusive results. "Automated Pass, Manual Non-Pass"
-- (…1600) suggests the refer transitions; "Fully Automated" (…1777) takes them itself.
INSERT IGNORE INTO `State_Transition` (`code`, `from_state_code`, `to_state_code`, `precendence`, `explanation`, `transition_action`, `suggestion_level`, `date_obsoleted`, `change_tstatus_to`, `protocol_id`, `transition_name`, `auto_condition`, `auto_stage`, `change_datetime`, `change_user_id`) VALUES
  ('BBBBBBBB-FA1C-EEEE-EEEE-045D3CE59201', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59659', 10, 'Passed inpatient screening', 'A', NULL, NULL, NULL, NULL, 'Inpatient Pass from NIS to Passed', 'PASS', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-EEEE-EEEE-045D3CE59202', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59670', 11, 'Inpatient screening of one ear only', 'A', NULL, NULL, NULL, NULL, 'One Ear from NIS to Incomplete', 'ONE_EAR', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-EEEE-EEEE-045D3CE59203', 'BBBBBBBB-FA1C-4398-9230-045D3CE59670', 'BBBBBBBB-FA1C-4398-9230-045D3CE59659', 12, 'Passed inpatient screening', 'A', NULL, NULL, NULL, NULL, 'Inpatient Pass from Incomplete to Passed', 'PASS', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-EEEE-EEEE-045D3CE59204', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', 13, 'Referred on inpatient screening', 'M', 'S', NULL, NULL, 'ABABABAB-FA1C-4398-9230-045D31321600', 'Inpatient Refer from NIS to NOA', 'REFER', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-EEEE-EEEE-045D3CE59205', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', 13, 'Referred on inpatient screening', 'A', NULL, NULL, NULL, 'ABABABAB-FA1C-4398-9230-045D31321777', 'Inpatient Refer Auto from NIS to NOA', 'REFER', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-EEEE-EEEE-045D3CE59206', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', 'BBBBBBBB-FA1C-4398-9230-045D3CE59659', 14, 'Passed outpatient screening', 'A', NULL, NULL, NULL, NULL, 'Outpatient Pass from NOS to Passed', 'PASS', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-EEEE-EEEE-045D3CE59207', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', 'BBBBBBBB-FA1C-4398-9230-045D3CE59654', 15, 'Referred on outpatient screening', 'M', 'S', NULL, NULL, 'ABABABAB-FA1C-4398-9230-045D31321600', 'Outpatient Refer from NOS to NEA', 'REFER', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-EEEE-EEEE-045D3CE59208', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', 'BBBBBBBB-FA1C-4398-9230-045D3CE59654', 15, 'Referred on outpatient screening', 'A', NULL, NULL, NULL, 'ABABABAB-FA1C-4398-9230-045D31321777', 'Outpatient Refer Auto from NOS to NEA', 'REFER', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin');
-- The seed's automatic "Missed Inpatient Auto" waits for the baby's discharge.
UPDATE `State_Transition` SET `auto_condition` = 'MISSED' WHERE `code` = 'BBBBBBBB-FA1C-EEEE-EEEE-045D3CE59127' AND `auto_condition` IS NULL;

-- The procedures that classify the stages.
UPDATE `EHDI_Stage` SET `classification_sql` = 'procC' WHERE `code` = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643' AND `classification_sql` IS NULL;
UPDATE `EHDI_Stage` SET `classification_sql` = 'procCOutp' WHERE `code` = 'BBBBBBBB-FA1C-4398-9230-045D3CE59652' AND `classification_sql` IS NULL;
UPDATE `EHDI_Stage` SET `classification_sql` = 'procCPreDx' WHERE `code` = 'BBBBBBBB-FA1C-4398-9230-045D3CE59655' AND `classification_sql` IS NULL;
UPDATE `EHDI_Stage` SET `classification_sql` = 'procCPostDx' WHERE `code` = 'BBBBBBBB-FA1C-4398-9230-045D3CE59665' AND `classification_sql` IS NULL;

-- Auto-fill conditions of the seeded risk indicators (a condition over the Baby row b).
UPDATE `Risk_Indicator` SET `auto_fill_condition` = 'b.total_days_in_any_nicu > 2' WHERE `id` = 'A0C0BBB1-FA1C-4398-9230-045D3CE59602' AND `auto_fill_condition` IS NULL;
UPDATE `Risk_Indicator` SET `auto_fill_condition` = 'b.weight < 1500' WHERE `id` = 'A0C0BBB1-FA1C-4398-9230-045D3CE59605' AND `auto_fill_condition` IS NULL;

DELIMITER $$

-- ---------------------------------------------------------------------------------------------
-- Events, tests, frequency measurements, audiograms (DsEventTestFreq, DsMCRs, DsAudiogram)
-- ---------------------------------------------------------------------------------------------

-- procEventListForBabyTest: the baby's events of one type ('S' screening, 'D' diagnostic; all when
-- event_type is null).
DROP PROCEDURE IF EXISTS procEventListForBabyTest$$
CREATE PROCEDURE procEventListForBabyTest(IN baby_id CHAR(36), IN event_type VARCHAR(1))
BEGIN
    -- An event merged without its stage (screening equipment files) is taken as inpatient up to
    -- the discharge, outpatient after it, as procTestListForBaby tells them apart.
    SELECT e.id, e.baby_id, e.facility_id, e.medical_person_id, e.event_status_code,
           IFNULL(e.stage_code, IF(b.baby_discharge IS NULL OR e.event_date <= b.baby_discharge,
                  'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652')) AS stage_code,
           e.nursery_level_code, e.event_date, e.change_user_id, e.change_datetime, e.event_type,
           funcPartyFullName(e.medical_person_id) AS FullName
    FROM Event e LEFT JOIN Baby b ON b.id = e.baby_id
    WHERE e.baby_id = baby_id AND (event_type IS NULL OR e.event_type = event_type)
    ORDER BY e.event_date;
END$$

DROP PROCEDURE IF EXISTS procEventInsert$$
CREATE PROCEDURE procEventInsert(IN id CHAR(36), IN baby_id CHAR(36), IN facility_id CHAR(36), IN medical_person_id CHAR(36), IN event_status_code CHAR(36), IN stage_code CHAR(36), IN nursery_level_code CHAR(36), IN event_date DATETIME, IN event_type VARCHAR(1), IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO Event (id, baby_id, facility_id, medical_person_id, event_status_code, stage_code, nursery_level_code, event_date, event_type, change_datetime, change_user_id)
    VALUES (id, baby_id, facility_id, medical_person_id, event_status_code, stage_code, nursery_level_code, event_date, event_type, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procEventUpdate$$
CREATE PROCEDURE procEventUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN facility_id CHAR(36), IN medical_person_id CHAR(36), IN event_status_code CHAR(36), IN stage_code CHAR(36), IN nursery_level_code CHAR(36), IN event_date DATETIME, IN event_type VARCHAR(1), IN change_user_id VARCHAR(50), IN change_datetime DATETIME)
BEGIN
    UPDATE Event t
       SET t.baby_id = baby_id, t.facility_id = facility_id, t.medical_person_id = medical_person_id,
           t.event_status_code = event_status_code, t.stage_code = stage_code, t.nursery_level_code = nursery_level_code,
           t.event_date = event_date, t.event_type = event_type, t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.id = id;
END$$

-- procEventDelete: the event with its tests, their frequencies and most conclusive results.
DROP PROCEDURE IF EXISTS procEventDelete$$
CREATE PROCEDURE procEventDelete(IN id CHAR(36))
BEGIN
    DELETE f FROM Frequency_Measurement f JOIN Test t ON t.ID = f.test_id WHERE t.event_id = id;
    DELETE m FROM Most_Conclusive_Result m JOIN Test t ON t.ID = m.test_id WHERE t.event_id = id;
    DELETE a FROM Audiogram_Consists_Of_Tests a JOIN Test t ON t.ID = a.test_id WHERE t.event_id = id;
    DELETE t FROM Test t WHERE t.event_id = id;
    DELETE e FROM Event e WHERE e.id = id;
END$$

-- procTestListForBaby: the baby's tests with their event (a row per test), with descriptions.
DROP PROCEDURE IF EXISTS procTestListForBaby$$
CREATE PROCEDURE procTestListForBaby(IN baby_id CHAR(36), IN event_type VARCHAR(1))
BEGIN
    SELECT e.id AS event_id, e.baby_id, e.facility_id, f.party_name AS facility_name, e.stage_code,
           s.description AS EHDI_Stage_desc, e.nursery_level_code, e.event_type,
           CASE WHEN b.baby_discharge IS NULL OR e.event_date <= b.baby_discharge THEN 'Y' ELSE 'N' END AS predischarge,
           CASE WHEN b.baby_discharge IS NULL OR e.event_date <= b.baby_discharge THEN 'Pre-discharge' ELSE 'Post-discharge' END AS predischarge_desc,
           e.change_datetime AS event_change_datetime, e.change_user_id AS event_change_user_id,
           t.ID AS test_id, t.ID, t.test_type, tt.description AS test_type_desc, t.screener_id,
           TRIM(CONCAT(IFNULL(p.first_name, ''), ' ', IFNULL(p.last_name, ''))) AS Tester_FullName,
           t.ear, CASE t.ear WHEN 'L' THEN 'Left' WHEN 'R' THEN 'Right' WHEN 'B' THEN 'Both' WHEN 'S' THEN 'Sound Field' ELSE t.ear END AS ear_desc,
           t.result, tr.description AS Test_Result_desc, t.test_invalid, t.reason_for_invalid,
           t.click_vs_tone, CASE t.click_vs_tone WHEN 'C' THEN 'Click' WHEN 'T' THEN 'Tone' ELSE t.click_vs_tone END AS click_vs_tone_desc,
           t.conduction, CASE t.conduction WHEN 'A' THEN 'Air' WHEN 'B' THEN 'Bone' WHEN 'S' THEN 'Soundfield' ELSE t.conduction END AS conduction_desc,
           t.tymp_probe_frequency, t.equip_test_id, t.merge_source_id, q.EquipmentName, t.test_date, t.scale,
           t.change_user_id AS test_change_user_id, t.change_datetime AS test_change_datetime,
           t.change_user_id, t.change_datetime
    FROM Event e
    JOIN Test t ON t.event_id = e.id
    LEFT JOIN Baby b ON b.id = e.baby_id
    LEFT JOIN Party f ON f.id = e.facility_id
    LEFT JOIN EHDI_Stage s ON s.code = e.stage_code
    LEFT JOIN Test_Type tt ON tt.code = t.test_type
    LEFT JOIN Test_Result tr ON tr.code = t.result
    LEFT JOIN Person p ON p.id = t.screener_id
    LEFT JOIN Equipment q ON q.ID = t.merge_source_id
    WHERE e.baby_id = baby_id AND (event_type IS NULL OR e.event_type = event_type)
    ORDER BY t.test_date, e.event_date;
END$$

DROP PROCEDURE IF EXISTS procTestInsert$$
CREATE PROCEDURE procTestInsert(IN id CHAR(36), IN event_id CHAR(36), IN test_type CHAR(36), IN screener_id CHAR(36), IN ear VARCHAR(1), IN result CHAR(36), IN test_invalid VARCHAR(1), IN reason_for_invalid VARCHAR(20), IN click_vs_tone VARCHAR(1), IN conduction VARCHAR(1), IN tymp_probe_frequency INT, IN equip_test_id VARCHAR(20), IN merge_source_id INT, IN test_date DATETIME, IN change_user_id VARCHAR(50), IN scale VARCHAR(1))
BEGIN
    INSERT INTO Test (ID, event_id, test_type, screener_id, ear, result, test_invalid, reason_for_invalid, click_vs_tone, conduction, tymp_probe_frequency, equip_test_id, merge_source_id, test_date, change_datetime, change_user_id, scale)
    VALUES (id, event_id, test_type, screener_id, ear, result, test_invalid, reason_for_invalid, click_vs_tone, conduction, tymp_probe_frequency, equip_test_id, merge_source_id, test_date, NOW(), change_user_id, scale);
END$$

DROP PROCEDURE IF EXISTS procTestUpdate$$
CREATE PROCEDURE procTestUpdate(IN id CHAR(36), IN event_id CHAR(36), IN test_type CHAR(36), IN screener_id CHAR(36), IN ear VARCHAR(1), IN result CHAR(36), IN test_invalid VARCHAR(1), IN reason_for_invalid VARCHAR(20), IN click_vs_tone VARCHAR(1), IN conduction VARCHAR(1), IN tymp_probe_frequency INT, IN equip_test_id VARCHAR(20), IN merge_source_id INT, IN test_date DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(50), IN scale VARCHAR(1))
BEGIN
    UPDATE Test t
       SET t.event_id = event_id, t.test_type = test_type, t.screener_id = screener_id, t.ear = ear, t.result = result,
           t.test_invalid = test_invalid, t.reason_for_invalid = reason_for_invalid, t.click_vs_tone = click_vs_tone,
           t.conduction = conduction, t.tymp_probe_frequency = tymp_probe_frequency, t.equip_test_id = equip_test_id,
           t.merge_source_id = merge_source_id, t.test_date = test_date, t.scale = scale,
           t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.ID = id;
END$$

-- procTestDelete: the test with its frequencies, audiogram lines and most conclusive results.
DROP PROCEDURE IF EXISTS procTestDelete$$
CREATE PROCEDURE procTestDelete(IN id CHAR(36))
BEGIN
    DELETE f FROM Frequency_Measurement f WHERE f.test_id = id;
    DELETE m FROM Most_Conclusive_Result m WHERE m.test_id = id;
    DELETE a FROM Audiogram_Consists_Of_Tests a WHERE a.test_id = id;
    DELETE t FROM Test t WHERE t.ID = id;
END$$

-- procFrequencyMeasurementListForBaby: the frequencies of the baby's tests of one event type.
DROP PROCEDURE IF EXISTS procFrequencyMeasurementListForBaby$$
CREATE PROCEDURE procFrequencyMeasurementListForBaby(IN baby_id CHAR(36), IN event_type VARCHAR(1))
BEGIN
    SELECT f.id, f.test_id, f.frequency, f.frequency_type, f.percentage_correct, f.db_level, f.masked,
           f.db_level_qualifier, f.change_datetime, f.change_user_id, rt.description AS Response_Type_desc,
           CONCAT(IFNULL(CAST(f.db_level AS CHAR), ''), ' dB') AS db_description,
           CONCAT(IFNULL(CAST(f.percentage_correct AS CHAR), ''), '%') AS percentage_description,
           e.baby_id, e.event_type
    FROM Frequency_Measurement f
    JOIN Test t ON t.ID = f.test_id
    JOIN Event e ON e.id = t.event_id
    LEFT JOIN Response_Type rt ON rt.code = f.db_level_qualifier
    WHERE e.baby_id = baby_id AND (event_type IS NULL OR e.event_type = event_type)
    ORDER BY f.test_id, f.frequency;
END$$

DROP PROCEDURE IF EXISTS procFrequencyMeasurementSelect$$
CREATE PROCEDURE procFrequencyMeasurementSelect(IN test_id CHAR(36))
BEGIN
    SELECT f.id, f.test_id, f.frequency, f.wave_v, f.frequency_type, f.percentage_correct, f.db_level,
           f.db_level_qualifier, f.masked, f.change_datetime, f.change_user_id
    FROM Frequency_Measurement f WHERE f.test_id = test_id ORDER BY f.frequency;
END$$

DROP PROCEDURE IF EXISTS procFrequencyMeasurementInsert$$
CREATE PROCEDURE procFrequencyMeasurementInsert(IN id CHAR(36), IN test_id CHAR(36), IN frequency INT, IN db_level INT, IN db_level_qualifier CHAR(36), IN masked VARCHAR(1), IN percentage_correct TINYINT UNSIGNED, IN frequency_type VARCHAR(1), IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO Frequency_Measurement (id, test_id, frequency, db_level, db_level_qualifier, masked, percentage_correct, frequency_type, change_datetime, change_user_id)
    VALUES (id, test_id, frequency, db_level, db_level_qualifier, masked, percentage_correct, frequency_type, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procFrequencyMeasurementUpdate$$
CREATE PROCEDURE procFrequencyMeasurementUpdate(IN id CHAR(36), IN test_id CHAR(36), IN frequency INT, IN db_level INT, IN db_level_qualifier CHAR(36), IN masked VARCHAR(1), IN percentage_correct TINYINT UNSIGNED, IN frequency_type VARCHAR(1), IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    UPDATE Frequency_Measurement t
       SET t.test_id = test_id, t.frequency = frequency, t.db_level = db_level, t.db_level_qualifier = db_level_qualifier,
           t.masked = masked, t.percentage_correct = percentage_correct, t.frequency_type = frequency_type,
           t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.id = id;
END$$

DROP PROCEDURE IF EXISTS procFrequencyMeasurementDelete$$
CREATE PROCEDURE procFrequencyMeasurementDelete(IN id CHAR(36))
BEGIN
    DELETE f FROM Frequency_Measurement f WHERE f.id = id;
END$$

DROP PROCEDURE IF EXISTS procAudiogramSelect$$
CREATE PROCEDURE procAudiogramSelect(IN baby_id CHAR(36))
BEGIN
    SELECT a.id, a.baby_id, a.title, a.date_created, a.event_id, a.change_datetime, a.change_user_id
    FROM Audiogram a WHERE a.baby_id = baby_id ORDER BY a.date_created;
END$$

-- procAudiogramInsert: an audiogram shares its id with its event (saved first), which is its
-- event_id and whose baby it is when no baby_id is given.
DROP PROCEDURE IF EXISTS procAudiogramInsert$$
CREATE PROCEDURE procAudiogramInsert(IN id CHAR(36), IN baby_id CHAR(36), IN title VARCHAR(64), IN date_created DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO Audiogram (id, baby_id, title, date_created, change_datetime, change_user_id, event_id)
    VALUES (id, IFNULL(baby_id, (SELECT e.baby_id FROM Event e WHERE e.id = id)), title, IFNULL(date_created, NOW()), NOW(), change_user_id, id);
END$$

DROP PROCEDURE IF EXISTS procAudiogramModify$$
CREATE PROCEDURE procAudiogramModify(IN id CHAR(36), IN title VARCHAR(64), IN date_created DATETIME)
BEGIN
    UPDATE Audiogram a SET a.title = title, a.date_created = date_created, a.change_datetime = NOW() WHERE a.id = id;
END$$

DROP PROCEDURE IF EXISTS procAudiogramDelete$$
CREATE PROCEDURE procAudiogramDelete(IN id CHAR(36))
BEGIN
    DELETE c FROM Audiogram_Consists_Of_Tests c WHERE c.audiogram_id = id;
    DELETE a FROM Audiogram a WHERE a.id = id;
END$$

DROP PROCEDURE IF EXISTS procAudiogramConsistsOfTestsSelect$$
CREATE PROCEDURE procAudiogramConsistsOfTestsSelect(IN audiogram_id CHAR(36))
BEGIN
    SELECT c.audiogram_id, c.test_id, c.line_color, c.line_symbol, c.no_response_symbol, c.change_datetime, c.change_user_id
    FROM Audiogram_Consists_Of_Tests c WHERE c.audiogram_id = audiogram_id;
END$$

DROP PROCEDURE IF EXISTS procAudiogramConsistsOfTestsInsert$$
CREATE PROCEDURE procAudiogramConsistsOfTestsInsert(IN audiogram_id CHAR(36), IN test_id CHAR(36), IN line_color INT, IN line_symbol LONGTEXT, IN no_response_symbol LONGTEXT, IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO Audiogram_Consists_Of_Tests (audiogram_id, test_id, line_color, line_symbol, no_response_symbol, change_datetime, change_user_id)
    VALUES (audiogram_id, test_id, line_color, line_symbol, no_response_symbol, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procAudiogramConsistsOfTestsDelete$$
CREATE PROCEDURE procAudiogramConsistsOfTestsDelete(IN audiogram_id CHAR(36), IN test_id CHAR(36))
BEGIN
    DELETE c FROM Audiogram_Consists_Of_Tests c WHERE c.audiogram_id = audiogram_id AND c.test_id = test_id;
END$$

-- ---------------------------------------------------------------------------------------------
-- Test entry lists (EventTestFreq DDLs, 006 report DDLs)
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procTypesStages$$
CREATE PROCEDURE procTypesStages()
BEGIN
    SELECT x.test_type_code, x.stage_code, tt.description, tt.list_order
    FROM Test_Type_Is_For_Stage x JOIN Test_Type tt ON tt.code = x.test_type_code
    WHERE tt.date_obsoleted IS NULL
    ORDER BY x.stage_code, tt.list_order;
END$$

DROP PROCEDURE IF EXISTS procTestTypeResults$$
CREATE PROCEDURE procTestTypeResults()
BEGIN
    SELECT x.result_code, x.type_code, tr.description, tr.list_order
    FROM Test_Result_Is_For_Test_Type x JOIN Test_Result tr ON tr.code = x.result_code
    WHERE tr.date_obsoleted IS NULL
    ORDER BY x.type_code, tr.list_order;
END$$

DROP PROCEDURE IF EXISTS procTestResultForTestType$$
CREATE PROCEDURE procTestResultForTestType(IN type_code CHAR(36))
BEGIN
    SELECT tr.code, tr.description, x.result_code, x.type_code
    FROM Test_Result_Is_For_Test_Type x JOIN Test_Result tr ON tr.code = x.result_code
    WHERE x.type_code = type_code AND tr.date_obsoleted IS NULL
    ORDER BY tr.list_order;
END$$

DROP PROCEDURE IF EXISTS procStageSelectForDDL$$
CREATE PROCEDURE procStageSelectForDDL(IN protocol_id CHAR(36))
BEGIN
    SELECT s.code, s.description, s.label, s.list_order
    FROM EHDI_Stage s JOIN EHDI_Stage_Is_For_Protocol p ON p.stage_code = s.code
    WHERE p.protocol_id = protocol_id AND s.date_obsoleted IS NULL
    ORDER BY s.list_order;
END$$

DROP PROCEDURE IF EXISTS procStateSelectForDDL$$
CREATE PROCEDURE procStateSelectForDDL(IN protocol_id CHAR(36))
BEGIN
    SELECT s.code, s.label AS description, s.label, s.parent_state_code, s.UITreeDepth, s.list_order
    FROM Protocol_State s JOIN State_Is_For_Protocol p ON p.state_code = s.code
    WHERE p.protocol_id = protocol_id AND s.date_obsoleted IS NULL
    ORDER BY s.list_order;
END$$

-- procScreenerListForFacility: screeners and audiologists (system use type) known to the facility.
DROP PROCEDURE IF EXISTS procScreenerListForFacility$$
CREATE PROCEDURE procScreenerListForFacility(IN facility_id CHAR(36))
BEGIN
    SELECT p.id, p.last_name, p.first_name, p.alt_id, p.visibility, CAST(NULL AS SIGNED) AS list_order,
           TRIM(CONCAT(IFNULL(p.last_name, ''), IF(p.first_name IS NULL OR p.first_name = '', '', CONCAT(', ', p.first_name)))) AS ScreenerName
    FROM Person p
    JOIN Party_Known_To_Facility k ON k.party_id = p.id AND k.facility_id = facility_id
    WHERE p.system_use_type IN ('CCCCCCCC-FA1C-4398-9230-045D3CE59648', 'CCCCCCCC-FA1C-4398-9230-045D3CE59642')
      AND (p.deleted IS NULL OR p.deleted <> 'Y')
    ORDER BY p.last_name, p.first_name;
END$$

-- ---------------------------------------------------------------------------------------------
-- Most conclusive results (DsMCRs)
-- ---------------------------------------------------------------------------------------------

-- procProtocolSelectForBaby: the protocol the baby follows (else its responsible facility's).
DROP PROCEDURE IF EXISTS procProtocolSelectForBaby$$
CREATE PROCEDURE procProtocolSelectForBaby(IN baby_id CHAR(36), OUT protocol_id CHAR(36))
BEGIN
    SELECT IFNULL(b.protocol_used,
                  (SELECT u.protocol_id FROM Protocol_Used_By_Facility u WHERE u.facility_id = b.responsible_facility LIMIT 1))
      INTO protocol_id
    FROM Baby b WHERE b.id = baby_id;
END$$

DROP PROCEDURE IF EXISTS procEHDIStageSelectForProtocol$$
CREATE PROCEDURE procEHDIStageSelectForProtocol(IN prot_id CHAR(36))
BEGIN
    SELECT s.code, s.alt_code, s.description, s.date_obsoleted, s.visibility, s.list_order, s.label
    FROM EHDI_Stage s JOIN EHDI_Stage_Is_For_Protocol p ON p.stage_code = s.code
    WHERE p.protocol_id = prot_id
    ORDER BY s.list_order;
END$$

-- procEHDIStageDatesSelectForBaby: each stage the baby has screening tests in, with the latest
-- event date of the stage.
DROP PROCEDURE IF EXISTS procEHDIStageDatesSelectForBaby$$
CREATE PROCEDURE procEHDIStageDatesSelectForBaby(IN baby_id CHAR(36))
BEGIN
    SELECT e.stage_code, MAX(IFNULL(e.event_date, t.test_date)) AS MostRecentEventDate
    FROM Event e JOIN Test t ON t.event_id = e.id
    WHERE e.baby_id = baby_id AND e.event_type = 'S' AND e.stage_code IS NOT NULL
    GROUP BY e.stage_code;
END$$

-- procTRRankingRuleSelect: the ranking factors of the methods of a preset (of the methods without
-- a preset when preset_id is null).
DROP PROCEDURE IF EXISTS procTRRankingRuleSelect$$
CREATE PROCEDURE procTRRankingRuleSelect(IN preset_id CHAR(36))
BEGIN
    SELECT r.id, r.method_id, r.test_type_code, r.test_result_code, r.factor, r.change_datetime, r.change_user_id
    FROM Test_Result_Ranking_Rule r JOIN Result_Computation_Method m ON m.id = r.method_id
    WHERE (preset_id IS NULL AND m.preset_id IS NULL) OR m.preset_id = preset_id;
END$$

DROP PROCEDURE IF EXISTS procMCRsListForBaby$$
CREATE PROCEDURE procMCRsListForBaby(IN baby_id CHAR(36))
BEGIN
    SELECT m.id, m.baby_id, m.for_stage_code, m.is_computed, m.test_id, m.for_ear, m.date_determined_on,
           m.used_method_id, m.date_obsoleted, m.change_datetime, m.change_user_id, rcm.preset_id
    FROM Most_Conclusive_Result m
    LEFT JOIN Result_Computation_Method rcm ON rcm.id = m.used_method_id
    WHERE m.baby_id = baby_id;
END$$

DROP PROCEDURE IF EXISTS procMCRCreateForBaby$$
CREATE PROCEDURE procMCRCreateForBaby(IN id CHAR(36), IN baby_id CHAR(36), IN for_stage_code CHAR(36), IN is_computed VARCHAR(1), IN test_id CHAR(36), IN for_ear VARCHAR(1), IN date_determined_on DATETIME, IN used_method_id CHAR(36), IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO Most_Conclusive_Result (id, baby_id, for_stage_code, is_computed, test_id, for_ear, date_determined_on, used_method_id, change_datetime, change_user_id)
    VALUES (id, baby_id, for_stage_code, is_computed, test_id, for_ear, IFNULL(date_determined_on, NOW()), used_method_id, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procMCRModifyforBaby$$
CREATE PROCEDURE procMCRModifyforBaby(IN id CHAR(36), IN baby_id CHAR(36), IN for_stage_code CHAR(36), IN is_computed VARCHAR(1), IN test_id CHAR(36), IN for_ear VARCHAR(1), IN date_determined_on DATETIME, IN date_obsoleted DATETIME, IN used_method_id CHAR(36), IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    UPDATE Most_Conclusive_Result m
       SET m.baby_id = baby_id, m.for_stage_code = for_stage_code, m.is_computed = is_computed, m.test_id = test_id,
           m.for_ear = for_ear, m.date_determined_on = date_determined_on, m.date_obsoleted = date_obsoleted,
           m.used_method_id = used_method_id, m.change_datetime = NOW(), m.change_user_id = change_user_id
     WHERE m.id = id;
END$$

DROP PROCEDURE IF EXISTS procMCRRemoveForBaby$$
CREATE PROCEDURE procMCRRemoveForBaby(IN id CHAR(36))
BEGIN
    DELETE m FROM Most_Conclusive_Result m WHERE m.id = id;
END$$

-- procUpdateComputedMCRs: the ear results of the first stages, kept on Baby_Computed_Data.
DROP PROCEDURE IF EXISTS procUpdateComputedMCRs$$
CREATE PROCEDURE procUpdateComputedMCRs(IN baby_id CHAR(36), IN stage1_L_test_id CHAR(36), IN stage1_R_test_id CHAR(36), IN stage2_L_test_id CHAR(36), IN stage2_R_test_id CHAR(36), IN stage3_L_test_id CHAR(36), IN stage3_R_test_id CHAR(36))
BEGIN
    INSERT INTO Baby_Computed_Data (baby_id, stage1_L_test_id, stage1_R_test_id, stage2_L_test_id, stage2_R_test_id, stage3_L_test_id, stage3_R_test_id, record_change_datetime, change_datetime)
    VALUES (baby_id, stage1_L_test_id, stage1_R_test_id, stage2_L_test_id, stage2_R_test_id, stage3_L_test_id, stage3_R_test_id, NOW(), NOW())
    ON DUPLICATE KEY UPDATE stage1_L_test_id = VALUES(stage1_L_test_id), stage1_R_test_id = VALUES(stage1_R_test_id),
                            stage2_L_test_id = VALUES(stage2_L_test_id), stage2_R_test_id = VALUES(stage2_R_test_id),
                            stage3_L_test_id = VALUES(stage3_L_test_id), stage3_R_test_id = VALUES(stage3_R_test_id),
                            record_change_datetime = NOW(), change_datetime = NOW();
END$$

-- procUpdateComputedHDisposition: the selected hearing dispositions, kept on Baby_Computed_Data.
DROP PROCEDURE IF EXISTS procUpdateComputedHDisposition$$
CREATE PROCEDURE procUpdateComputedHDisposition(IN baby_id CHAR(36), IN hd_left_id CHAR(36), IN hd_right_id CHAR(36), IN hd_sf_id CHAR(36), IN hd_left_first CHAR(36), IN hd_right_first CHAR(36))
BEGIN
    INSERT INTO Baby_Computed_Data (baby_id, hd_left_id, hd_right_id, hd_sf_id, hd_left_first, hd_right_first, record_change_datetime, change_datetime)
    VALUES (baby_id, hd_left_id, hd_right_id, hd_sf_id, hd_left_first, hd_right_first, NOW(), NOW())
    ON DUPLICATE KEY UPDATE hd_left_id = VALUES(hd_left_id), hd_right_id = VALUES(hd_right_id), hd_sf_id = VALUES(hd_sf_id),
                            hd_left_first = VALUES(hd_left_first), hd_right_first = VALUES(hd_right_first),
                            record_change_datetime = NOW(), change_datetime = NOW();
END$$

-- ---------------------------------------------------------------------------------------------
-- Protocol engine: states, transitions, histories (DsBabyTransitions)
-- ---------------------------------------------------------------------------------------------

-- funcPE_EarResult: the result of the baby's current most conclusive result for an ear and stage
-- (NULL when there is none).
DROP FUNCTION IF EXISTS funcPE_EarResult$$
CREATE FUNCTION funcPE_EarResult(p_baby_id CHAR(36), p_stage CHAR(36), p_ear VARCHAR(1)) RETURNS CHAR(36)
READS SQL DATA
BEGIN
    DECLARE r CHAR(36) DEFAULT NULL;
    SELECT t.result INTO r
    FROM Most_Conclusive_Result m JOIN Test t ON t.ID = m.test_id
    WHERE m.baby_id = p_baby_id AND m.for_stage_code = p_stage AND m.for_ear = p_ear AND m.date_obsoleted IS NULL
    ORDER BY m.date_determined_on DESC LIMIT 1;
    RETURN r;
END$$

-- funcPE_TransitionQualifies: 'Y' when the transition's condition holds for the baby.
DROP FUNCTION IF EXISTS funcPE_TransitionQualifies$$
CREATE FUNCTION funcPE_TransitionQualifies(p_baby_id CHAR(36), p_code CHAR(36)) RETURNS CHAR(1)
READS SQL DATA
BEGIN
    DECLARE v_cond VARCHAR(20);
    DECLARE v_stage CHAR(36);
    DECLARE v_l, v_r CHAR(36);
    DECLARE v_discharge DATETIME;
    DECLARE v_pass CHAR(36) DEFAULT 'FAD0BBBB-FA1C-4398-9230-045D3CE59601';
    SELECT st.auto_condition, st.auto_stage INTO v_cond, v_stage FROM State_Transition st WHERE st.code = p_code;
    IF v_cond IS NULL THEN
        RETURN 'Y';
    END IF;
    IF v_cond = 'MISSED' THEN
        SELECT b.baby_discharge INTO v_discharge FROM Baby b WHERE b.id = p_baby_id;
        RETURN IF(v_discharge IS NOT NULL AND v_discharge <= NOW(), 'Y', 'N');
    END IF;
    SET v_l = funcPE_EarResult(p_baby_id, v_stage, 'L');
    SET v_r = funcPE_EarResult(p_baby_id, v_stage, 'R');
    RETURN CASE v_cond
        WHEN 'PASS' THEN IF(v_l = v_pass AND v_r = v_pass, 'Y', 'N')
        WHEN 'REFER' THEN IF(v_l IS NOT NULL AND v_r IS NOT NULL AND (v_l <> v_pass OR v_r <> v_pass), 'Y', 'N')
        WHEN 'ONE_EAR' THEN IF((v_l IS NULL) <> (v_r IS NULL), 'Y', 'N')
        ELSE 'N' END;
END$$

-- procGetEnabledTransitionsForBaby: the transitions from the baby's state in its protocol open to
-- it now, those with no condition or whose condition holds (Possible_Transitions, the Suggested
-- Actions; Suggested marks those its results call for), then those automatic ones whose condition
-- holds now (the engine reads the second result set as Possible_Transitions1). A deceased baby
-- takes no automatic transition.
DROP PROCEDURE IF EXISTS procGetEnabledTransitionsForBaby$$
CREATE PROCEDURE procGetEnabledTransitionsForBaby(IN baby_id CHAR(36))
BEGIN
    DECLARE v_state, v_protocol CHAR(36);
    DECLARE v_deceased VARCHAR(10);
    SELECT b.baby_state, b.protocol_used, IFNULL(b.deceased, 'N') INTO v_state, v_protocol, v_deceased FROM Baby b WHERE b.id = baby_id;
    SELECT st.code, st.from_state_code, st.to_state_code, st.precendence, st.explanation, st.transition_action,
           st.suggestion_level, st.date_obsoleted, ps.label AS ToStateDesc, st.change_tstatus_to,
           IF(st.transition_action = 'A', 'Yes', 'No') AS IsAuto,
           IF(st.auto_condition IS NOT NULL AND funcPE_TransitionQualifies(baby_id, st.code) = 'Y', 'Yes', 'No') AS Suggested
    FROM State_Transition st
    LEFT JOIN Protocol_State ps ON ps.code = st.to_state_code
    WHERE st.from_state_code = v_state AND st.date_obsoleted IS NULL
      AND (st.protocol_id IS NULL OR st.protocol_id = v_protocol)
      AND funcPE_TransitionQualifies(baby_id, st.code) = 'Y'
    ORDER BY st.precendence;
    SELECT st.code, st.from_state_code, st.to_state_code, st.precendence, st.explanation, st.transition_action,
           st.suggestion_level, st.date_obsoleted, ps.label AS ToStateDesc, st.change_tstatus_to,
           'Yes' AS IsAuto, IF(st.auto_condition IS NOT NULL, 'Yes', 'No') AS Suggested
    FROM State_Transition st
    LEFT JOIN Protocol_State ps ON ps.code = st.to_state_code
    WHERE st.from_state_code = v_state AND st.date_obsoleted IS NULL
      AND (st.protocol_id IS NULL OR st.protocol_id = v_protocol)
      AND st.transition_action = 'A' AND v_deceased <> 'Y' AND funcPE_TransitionQualifies(baby_id, st.code) = 'Y'
    ORDER BY st.precendence;
END$$

-- procGetAlltransitionsFromState: every transition from a state in a protocol.
DROP PROCEDURE IF EXISTS procGetAlltransitionsFromState$$
CREATE PROCEDURE procGetAlltransitionsFromState(IN state_code CHAR(36), IN protocol_id CHAR(36))
BEGIN
    SELECT st.code, st.from_state_code, st.to_state_code, st.precendence, st.explanation, st.transition_action,
           st.suggestion_level, st.date_obsoleted, ps.label AS ToStateDesc, st.change_tstatus_to,
           IF(st.transition_action = 'A', 'Yes', 'No') AS IsAuto, 'No' AS Suggested
    FROM State_Transition st
    LEFT JOIN Protocol_State ps ON ps.code = st.to_state_code
    WHERE st.from_state_code = state_code AND st.date_obsoleted IS NULL
      AND (st.protocol_id IS NULL OR st.protocol_id = protocol_id)
    ORDER BY st.precendence;
END$$

-- procGetErrorCorrectionTransitions: the ways back from the baby's state: each transition the baby
-- took into that state, leading back to the state it came from.
DROP PROCEDURE IF EXISTS procGetErrorCorrectionTransitions$$
CREATE PROCEDURE procGetErrorCorrectionTransitions(IN baby_id CHAR(36), IN from_state_code CHAR(36))
BEGIN
    SELECT DISTINCT st.code AS TransitionCode, st.from_state_code AS to_state_code, ps.label AS description,
           CAST(NULL AS CHAR(36)) AS change_tstatus_to
    FROM State_History_Record h
    JOIN State_Transition st ON st.code = h.transition_code
    JOIN Protocol_State ps ON ps.code = st.from_state_code
    WHERE h.baby_id = baby_id AND st.to_state_code = from_state_code AND st.from_state_code <> from_state_code;
END$$

-- procBabyStateModify: moves the baby to a state (from the state it is in, when given).
DROP PROCEDURE IF EXISTS procBabyStateModify$$
CREATE PROCEDURE procBabyStateModify(IN baby_id CHAR(36), IN from_State_code CHAR(36), IN to_State_code CHAR(36))
BEGIN
    UPDATE Baby b
       SET b.baby_state = to_State_code, b.record_change_datetime = NOW()
     WHERE b.id = baby_id AND (from_State_code IS NULL OR b.baby_state IS NULL OR b.baby_state = from_State_code);
END$$

DROP PROCEDURE IF EXISTS procBabyTrackingStatusModify$$
CREATE PROCEDURE procBabyTrackingStatusModify(IN baby_id CHAR(36), IN to_tstatus CHAR(36))
BEGIN
    UPDATE Baby b
       SET b.tracking_status = to_tstatus, b.tstatus_change_datetime = NOW(), b.record_change_datetime = NOW()
     WHERE b.id = baby_id;
END$$

DROP PROCEDURE IF EXISTS procState_Transitions_HistoryListForBaby$$
CREATE PROCEDURE procState_Transitions_HistoryListForBaby(IN baby_id CHAR(36))
BEGIN
    SELECT h.id, h.baby_id, h.transition_code, h.entered_datetime, h.exited_datetime, h.reason, h.change_datetime,
           h.change_user_id, fs.label AS FromStateDesc, ts.label AS ToStateDesc, st.explanation AS TransistionExplination,
           st.suggestion_level, IF(st.auto_condition IS NOT NULL, 'Yes', 'No') AS Suggested
    FROM State_History_Record h
    LEFT JOIN State_Transition st ON st.code = h.transition_code
    LEFT JOIN Protocol_State fs ON fs.code = st.from_state_code
    LEFT JOIN Protocol_State ts ON ts.code = st.to_state_code
    WHERE h.baby_id = baby_id
    ORDER BY h.entered_datetime, h.change_datetime;
END$$

-- procState_History_RecordCreateForBaby: a new state history record; the baby's open record is
-- closed when the new one starts.
DROP PROCEDURE IF EXISTS procState_History_RecordCreateForBaby$$
CREATE PROCEDURE procState_History_RecordCreateForBaby(IN id CHAR(36), IN baby_id CHAR(36), IN transition_code CHAR(36), IN entered_datetime DATETIME, IN exited_datetime DATETIME, IN reason VARCHAR(255), IN change_user_id VARCHAR(50))
BEGIN
    DECLARE v_entered DATETIME DEFAULT IFNULL(entered_datetime, NOW());
    UPDATE State_History_Record h SET h.exited_datetime = v_entered
     WHERE h.baby_id = baby_id AND h.exited_datetime IS NULL AND h.id <> id;
    INSERT INTO State_History_Record (id, baby_id, transition_code, entered_datetime, exited_datetime, reason, change_datetime, change_user_id)
    VALUES (id, baby_id, transition_code, v_entered, exited_datetime, reason, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procState_History_RecordModify$$
CREATE PROCEDURE procState_History_RecordModify(IN id CHAR(36), IN baby_id CHAR(36), IN transition_code CHAR(36), IN entered_datetime DATETIME, IN exited_datetime DATETIME, IN reason VARCHAR(255), IN change_user_id VARCHAR(50))
BEGIN
    UPDATE State_History_Record h
       SET h.baby_id = baby_id, h.transition_code = transition_code, h.entered_datetime = entered_datetime,
           h.exited_datetime = exited_datetime, h.reason = reason, h.change_datetime = NOW(), h.change_user_id = change_user_id
     WHERE h.id = id;
END$$

DROP PROCEDURE IF EXISTS procState_History_RecordRemove$$
CREATE PROCEDURE procState_History_RecordRemove(IN id CHAR(36))
BEGIN
    DELETE h FROM State_History_Record h WHERE h.id = id;
END$$

DROP PROCEDURE IF EXISTS procTracking_Status_HistoryListForBaby$$
CREATE PROCEDURE procTracking_Status_HistoryListForBaby(IN baby_id CHAR(36))
BEGIN
    SELECT h.id, h.baby_id, h.entered_datetime, h.exited_datetime, h.reason, h.from_tstatus, h.to_tstatus,
           h.change_datetime, h.change_user_id, fs.description AS FromStatusDesc, ts.description AS ToStatusDesc,
           h.during_state, ps.label AS DuringStateDesc
    FROM Tracking_Status_History_Record h
    LEFT JOIN Tracking_Status fs ON fs.code = h.from_tstatus
    LEFT JOIN Tracking_Status ts ON ts.code = h.to_tstatus
    LEFT JOIN Protocol_State ps ON ps.code = h.during_state
    WHERE h.baby_id = baby_id
    ORDER BY h.entered_datetime, h.change_datetime;
END$$

-- procTracking_Status_History_RecordCreateForBaby: a new tracking status record; the baby's open
-- record is closed when the new one starts.
DROP PROCEDURE IF EXISTS procTracking_Status_History_RecordCreateForBaby$$
CREATE PROCEDURE procTracking_Status_History_RecordCreateForBaby(IN id CHAR(36), IN baby_id CHAR(36), IN entered_datetime DATETIME, IN exited_datetime DATETIME, IN reason VARCHAR(255), IN from_tstatus CHAR(36), IN to_tstatus CHAR(36), IN during_state CHAR(36), IN facility_id CHAR(36), IN change_user_id VARCHAR(50))
BEGIN
    DECLARE v_entered DATETIME DEFAULT IFNULL(entered_datetime, NOW());
    UPDATE Tracking_Status_History_Record h SET h.exited_datetime = v_entered
     WHERE h.baby_id = baby_id AND h.exited_datetime IS NULL AND h.id <> id;
    INSERT INTO Tracking_Status_History_Record (id, baby_id, entered_datetime, exited_datetime, reason, from_tstatus, to_tstatus, during_state, change_datetime, change_user_id)
    VALUES (id, baby_id, v_entered, exited_datetime, reason, from_tstatus, to_tstatus, during_state, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procTracking_Status_History_RecordModify$$
CREATE PROCEDURE procTracking_Status_History_RecordModify(IN id CHAR(36), IN baby_id CHAR(36), IN entered_datetime DATETIME, IN exited_datetime DATETIME, IN reason VARCHAR(255), IN from_tstatus CHAR(36), IN to_tstatus CHAR(36), IN during_state CHAR(36), IN change_user_id VARCHAR(50))
BEGIN
    UPDATE Tracking_Status_History_Record h
       SET h.baby_id = baby_id, h.entered_datetime = entered_datetime, h.exited_datetime = exited_datetime,
           h.reason = reason, h.from_tstatus = from_tstatus, h.to_tstatus = to_tstatus, h.during_state = during_state,
           h.change_datetime = NOW(), h.change_user_id = change_user_id
     WHERE h.id = id;
END$$

-- procResetTrackingHistory: puts the baby back in its protocol's starting state and forgets its
-- state and tracking status history.
DROP PROCEDURE IF EXISTS procResetTrackingHistory$$
CREATE PROCEDURE procResetTrackingHistory(IN babyid CHAR(36))
BEGIN
    UPDATE Baby b JOIN HTProtocol p ON p.id = b.protocol_used
       SET b.baby_state = p.starting_state, b.record_change_datetime = NOW()
     WHERE b.id = babyid;
    DELETE h FROM Tracking_Status_History_Record h WHERE h.baby_id = babyid;
    DELETE h FROM State_History_Record h WHERE h.baby_id = babyid;
END$$

-- ProcBabyStatusHistoryText: the baby's state and tracking status histories as text, a line each.
DROP PROCEDURE IF EXISTS ProcBabyStatusHistoryText$$
CREATE PROCEDURE ProcBabyStatusHistoryText(OUT STATEHISTORY VARCHAR(1024), OUT TRACKINGHISTORY VARCHAR(1024), IN BABYID CHAR(36))
BEGIN
    SELECT LEFT(IFNULL(GROUP_CONCAT(CONCAT(DATE_FORMAT(h.entered_datetime, '%m/%d/%Y %H:%i'), ' ', IFNULL(fs.label, ''), ' -> ', IFNULL(ts.label, ''),
                                           IF(h.reason IS NULL, '', CONCAT(' (', h.reason, ')')))
                                    ORDER BY h.entered_datetime SEPARATOR '\r\n'), ''), 1024)
      INTO STATEHISTORY
    FROM State_History_Record h
    LEFT JOIN State_Transition st ON st.code = h.transition_code
    LEFT JOIN Protocol_State fs ON fs.code = st.from_state_code
    LEFT JOIN Protocol_State ts ON ts.code = st.to_state_code
    WHERE h.baby_id = BABYID;
    SELECT LEFT(IFNULL(GROUP_CONCAT(CONCAT(DATE_FORMAT(h.entered_datetime, '%m/%d/%Y %H:%i'), ' ', IFNULL(fs.description, ''), ' -> ', IFNULL(ts.description, ''))
                                    ORDER BY h.entered_datetime SEPARATOR '\r\n'), ''), 1024)
      INTO TRACKINGHISTORY
    FROM Tracking_Status_History_Record h
    LEFT JOIN Tracking_Status fs ON fs.code = h.from_tstatus
    LEFT JOIN Tracking_Status ts ON ts.code = h.to_tstatus
    WHERE h.baby_id = BABYID;
END$$

-- procRATemplatesForProtocol: the recommended action templates of the baby's state and protocol.
DROP PROCEDURE IF EXISTS procRATemplatesForProtocol$$
CREATE PROCEDURE procRATemplatesForProtocol(IN baby_id CHAR(36))
BEGIN
    SELECT t.id, t.action_type_code, t.action_description, t.relative_target_date, t.state_code
    FROM Recommended_Action_Template t JOIN Baby b ON b.id = baby_id
    WHERE t.state_code = b.baby_state AND (t.protocol_id IS NULL OR t.protocol_id = b.protocol_used);
END$$

-- procBrokenApptCheck: scheduled outpatient appointments of the facility's babies that are more
-- than broken_appt_days past become Broken Appointment; appointments_today returns how many
-- scheduled appointments fall today.
DROP PROCEDURE IF EXISTS procBrokenApptCheck$$
CREATE PROCEDURE procBrokenApptCheck(IN facility_id CHAR(36), IN broken_appt_days INT, INOUT appointments_today INT)
BEGIN
    SELECT COUNT(*) INTO appointments_today
    FROM Event e JOIN Party_Known_To_Facility k ON k.party_id = e.baby_id AND k.facility_id = facility_id
    WHERE e.event_status_code = 'EE00BBBB-FA1C-4398-9230-045D3CE59605' AND DATE(e.event_date) = CURDATE();
    UPDATE Event e JOIN Party_Known_To_Facility k ON k.party_id = e.baby_id AND k.facility_id = facility_id
       SET e.event_status_code = 'EE00BBBB-FA1C-4398-9230-045D3CE59601', e.change_datetime = NOW()
     WHERE e.event_status_code = 'EE00BBBB-FA1C-4398-9230-045D3CE59605' AND IFNULL(broken_appt_days, 0) > 0
       AND e.event_date < DATE_SUB(CURDATE(), INTERVAL broken_appt_days DAY);
END$$

-- procChangeProtocolUsedForBabies: babies known to the facility born on or after starting_dob
-- follow the new protocol; with restart_babies 'Y' they start again in its starting state.
DROP PROCEDURE IF EXISTS procChangeProtocolUsedForBabies$$
CREATE PROCEDURE procChangeProtocolUsedForBabies(IN restart_babies VARCHAR(1), IN facility_id CHAR(36), IN new_protocol CHAR(36), IN starting_dob DATETIME)
BEGIN
    DECLARE v_start CHAR(36);
    SELECT p.starting_state INTO v_start FROM HTProtocol p WHERE p.id = new_protocol;
    UPDATE Baby b JOIN Party_Known_To_Facility k ON k.party_id = b.id AND k.facility_id = facility_id
       SET b.protocol_used = new_protocol,
           b.baby_state = IF(restart_babies = 'Y', v_start, b.baby_state),
           b.record_change_datetime = NOW()
     WHERE starting_dob IS NULL
        OR IFNULL(b.birth_datetime, STR_TO_DATE(CONCAT(b.birthdate_yr, '-', b.birthdate_mo, '-', b.birthdate_dy), '%Y-%m-%d')) >= starting_dob;
END$$

-- ---------------------------------------------------------------------------------------------
-- Classification (DsBabyClassf, BabyTransitions.UpdateBabyClassifications)
-- ---------------------------------------------------------------------------------------------

-- procCScreening: the baby's classification for a screening stage and the date it was reached:
-- c_pass (both ears passed), c_refer (both ears screened, one not passed), c_inconclusive (one ear
-- screened), c_refused (a refused event of the stage), else none.
DROP PROCEDURE IF EXISTS procCScreening$$
CREATE PROCEDURE procCScreening(IN baby_id CHAR(36), IN stage CHAR(36), IN c_pass CHAR(36), IN c_refer CHAR(36),
    IN c_inconclusive CHAR(36), IN c_refused CHAR(36), OUT classification CHAR(36), OUT `date` DATETIME)
BEGIN
    DECLARE v_pass CHAR(36) DEFAULT 'FAD0BBBB-FA1C-4398-9230-045D3CE59601';
    DECLARE v_l, v_r CHAR(36);
    DECLARE v_date DATETIME;
    SET v_l = funcPE_EarResult(baby_id, stage, 'L');
    SET v_r = funcPE_EarResult(baby_id, stage, 'R');
    SELECT MAX(t.test_date) INTO v_date
    FROM Most_Conclusive_Result m JOIN Test t ON t.ID = m.test_id
    WHERE m.baby_id = baby_id AND m.for_stage_code = stage AND m.for_ear IN ('L', 'R') AND m.date_obsoleted IS NULL;
    SET classification = NULL;
    SET `date` = NULL;
    IF v_l IS NOT NULL AND v_r IS NOT NULL THEN
        SET classification = IF(v_l = v_pass AND v_r = v_pass, c_pass, c_refer);
        SET `date` = v_date;
    ELSEIF v_l IS NOT NULL OR v_r IS NOT NULL THEN
        SET classification = c_inconclusive;
        SET `date` = v_date;
    ELSEIF EXISTS (SELECT 1 FROM Event e WHERE e.baby_id = baby_id AND e.stage_code = stage
                   AND e.event_status_code = 'EE00BBBB-FA1C-4398-9230-045D3CE59602') THEN
        SET classification = c_refused;
        SELECT MAX(e.event_date) INTO `date` FROM Event e WHERE e.baby_id = baby_id AND e.stage_code = stage
               AND e.event_status_code = 'EE00BBBB-FA1C-4398-9230-045D3CE59602';
    END IF;
END$$

-- procC: the inpatient classification: Inpatient Pass, Inpatient Referred, Inconclusive Inpatient
-- Results, Refused Inpatient Screening.
DROP PROCEDURE IF EXISTS procC$$
CREATE PROCEDURE procC(IN baby_id CHAR(36), OUT classification CHAR(36), OUT `date` DATETIME)
BEGIN
    CALL procCScreening(baby_id, 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'A1D54BAB-E500-0000-0000-00000000001A',
        'A1D54BAB-E500-0000-0000-00000000001B', 'A1D54BAB-E500-0000-0000-00000000003B', 'A1D54BAB-E500-0000-0000-00000000003C',
        classification, `date`);
END$$

-- procCOutp: the outpatient classification: Outpatient Pass, Outpatient Refer, Outpatient
-- Inconclusive Results, Refused Outpatient Screening.
DROP PROCEDURE IF EXISTS procCOutp$$
CREATE PROCEDURE procCOutp(IN baby_id CHAR(36), OUT classification CHAR(36), OUT `date` DATETIME)
BEGIN
    CALL procCScreening(baby_id, 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', 'A1D54BAB-E500-0000-0000-000000000061',
        'A1D54BAB-E500-0000-0000-000000000062', 'A1D54BAB-E500-0000-0000-000000000063', 'A1D54BAB-E500-0000-0000-000000000066',
        classification, `date`);
END$$

-- procCPreDx: the pre-diagnosis classification: Confirmed Loss after Evaluation (a confirmed
-- disposition with a loss), Normal Hearing after Evaluation (confirmed dispositions, no loss),
-- Evaluation in Process (a diagnostic event or an unconfirmed disposition), Refused Evaluation (a
-- refused diagnostic event), else none.
DROP PROCEDURE IF EXISTS procCPreDx$$
CREATE PROCEDURE procCPreDx(IN baby_id CHAR(36), OUT classification CHAR(36), OUT `date` DATETIME)
BEGIN
    SET classification = NULL;
    SET `date` = NULL;
    IF EXISTS (SELECT 1 FROM vwRptHearingDisposition hd WHERE hd.baby_id = baby_id AND hd.confirmed = 'Y' AND hd.is_loss = 'Y') THEN
        SET classification = 'A1D54BAB-E500-0000-0000-000000000086';
        SELECT MIN(hd.date_confirmed) INTO `date` FROM vwRptHearingDisposition hd
         WHERE hd.baby_id = baby_id AND hd.confirmed = 'Y' AND hd.is_loss = 'Y';
    ELSEIF EXISTS (SELECT 1 FROM Hearing_Disposition hd WHERE hd.baby_id = baby_id AND hd.confirmed = 'Y') THEN
        SET classification = 'A1D54BAB-E500-0000-0000-000000000081';
        SELECT MAX(hd.date_confirmed) INTO `date` FROM Hearing_Disposition hd WHERE hd.baby_id = baby_id AND hd.confirmed = 'Y';
    ELSEIF EXISTS (SELECT 1 FROM Event e WHERE e.baby_id = baby_id AND e.event_type = 'D'
                   AND e.event_status_code = 'EE00BBBB-FA1C-4398-9230-045D3CE59602') THEN
        SET classification = 'A1D54BAB-E500-0000-0000-000000000084';
        SELECT MAX(e.event_date) INTO `date` FROM Event e WHERE e.baby_id = baby_id AND e.event_type = 'D'
               AND e.event_status_code = 'EE00BBBB-FA1C-4398-9230-045D3CE59602';
    ELSEIF EXISTS (SELECT 1 FROM Event e WHERE e.baby_id = baby_id AND e.event_type = 'D')
        OR EXISTS (SELECT 1 FROM Hearing_Disposition hd WHERE hd.baby_id = baby_id) THEN
        SET classification = 'A1D54BAB-E500-0000-0000-000000000085';
        SELECT MIN(e.event_date) INTO `date` FROM Event e WHERE e.baby_id = baby_id AND e.event_type = 'D';
    END IF;
END$$

-- procCPostDx: the post-diagnosis classification: Enrolled in Intervention (an enrollment of
-- status Enrolled), Refused Intervention (one of status Declined), else none.
DROP PROCEDURE IF EXISTS procCPostDx$$
CREATE PROCEDURE procCPostDx(IN baby_id CHAR(36), OUT classification CHAR(36), OUT `date` DATETIME)
BEGIN
    SET classification = NULL;
    SET `date` = NULL;
    IF EXISTS (SELECT 1 FROM Enrollment en WHERE en.baby_id = baby_id AND en.status = '45FA4B66-5857-5FE9-B85A-19527D7C850E') THEN
        SET classification = 'A1D54BAB-E500-0000-0000-00000000008B';
        SELECT MIN(en.date_enrolled) INTO `date` FROM Enrollment en
         WHERE en.baby_id = baby_id AND en.status = '45FA4B66-5857-5FE9-B85A-19527D7C850E';
    ELSEIF EXISTS (SELECT 1 FROM Enrollment en WHERE en.baby_id = baby_id AND en.status = '29573DC3-3A56-52E7-80E1-7589731BBE16') THEN
        SET classification = 'A1D54BAB-E500-0000-0000-00000000008D';
        SELECT MAX(IFNULL(en.status_date, en.date_enrolled)) INTO `date` FROM Enrollment en
         WHERE en.baby_id = baby_id AND en.status = '29573DC3-3A56-52E7-80E1-7589731BBE16';
    END IF;
END$$

-- procClassfMetaData: classifications by protocol and stage, the conditions (stages with their
-- classifications), and the stages with the procedure that classifies them.
DROP PROCEDURE IF EXISTS procClassfMetaData$$
CREATE PROCEDURE procClassfMetaData()
BEGIN
    SELECT c.classf_code, c.stage_code, p.protocol_id
    FROM Classification_Is_For_Stage c JOIN EHDI_Stage_Is_For_Protocol p ON p.stage_code = c.stage_code;
    SELECT c.classf_code, c.stage_code, h.description, h.label
    FROM Classification_Is_For_Stage c JOIN HTClassification h ON h.code = c.classf_code
    ORDER BY h.list_order;
    SELECT s.code, s.description, s.label, s.list_order, s.classification_sql
    FROM EHDI_Stage s ORDER BY s.list_order;
END$$

DROP PROCEDURE IF EXISTS procBClassfSelect$$
CREATE PROCEDURE procBClassfSelect(IN id CHAR(36))
BEGIN
    SELECT c.baby_id, c.classf_code, c.change_datetime, c.change_user_id, c.outcome_date
    FROM Baby_Classification c WHERE c.baby_id = id;
END$$

DROP PROCEDURE IF EXISTS procBClassfInsert$$
CREATE PROCEDURE procBClassfInsert(IN baby_id CHAR(36), IN classf_code CHAR(36), IN change_datetime DATETIME, IN change_user_id VARCHAR(50), IN outcome_date DATETIME)
BEGIN
    INSERT INTO Baby_Classification (baby_id, classf_code, change_datetime, change_user_id, outcome_date)
    VALUES (baby_id, classf_code, NOW(), change_user_id, outcome_date);
END$$

DROP PROCEDURE IF EXISTS procBClassfUpdate$$
CREATE PROCEDURE procBClassfUpdate(IN baby_id CHAR(36), IN classf_code CHAR(36), IN change_datetime DATETIME, IN change_user_id VARCHAR(50), IN Original_baby_id CHAR(36), IN Original_classf_code CHAR(36), IN outcome_date DATETIME)
BEGIN
    UPDATE Baby_Classification c
       SET c.baby_id = baby_id, c.classf_code = classf_code, c.outcome_date = outcome_date,
           c.change_datetime = NOW(), c.change_user_id = change_user_id
     WHERE c.baby_id = Original_baby_id AND c.classf_code = Original_classf_code;
END$$

DROP PROCEDURE IF EXISTS procBClassfRemove$$
CREATE PROCEDURE procBClassfRemove(IN Original_baby_id CHAR(36), IN Original_classf_code CHAR(36))
BEGIN
    DELETE c FROM Baby_Classification c WHERE c.baby_id = Original_baby_id AND c.classf_code = Original_classf_code;
END$$

-- ---------------------------------------------------------------------------------------------
-- Risk indicators (DsRiskEvaluations, DsRiskIndicator, DsRiskIndicatorGroup, DsRiskIndicatorResult)
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procRiskIndicatorsList$$
CREATE PROCEDURE procRiskIndicatorsList(IN baby_id CHAR(36))
BEGIN
    SELECT r.id, r.baby_id, r.date_frozen, r.change_datetime, r.change_user_id
    FROM Risk_Indicators r WHERE r.baby_id = baby_id ORDER BY r.change_datetime;
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorsInsert$$
CREATE PROCEDURE procRiskIndicatorsInsert(IN id CHAR(36), IN baby_id CHAR(36), IN date_frozen DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO Risk_Indicators (id, baby_id, date_frozen, change_datetime, change_user_id)
    VALUES (id, baby_id, date_frozen, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorsModify$$
CREATE PROCEDURE procRiskIndicatorsModify(IN id CHAR(36), IN baby_id CHAR(36), IN date_frozen DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    UPDATE Risk_Indicators r SET r.baby_id = baby_id, r.date_frozen = date_frozen, r.change_datetime = NOW(), r.change_user_id = change_user_id
     WHERE r.id = id;
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorsDelete$$
CREATE PROCEDURE procRiskIndicatorsDelete(IN id CHAR(36))
BEGIN
    DELETE x FROM Risk_Indicator_Result x WHERE x.indicators_id = id;
    DELETE r FROM Risk_Indicators r WHERE r.id = id;
END$$

-- procRiskIndicatorList: the indicators of a group (all when group_id is null).
DROP PROCEDURE IF EXISTS procRiskIndicatorList$$
CREATE PROCEDURE procRiskIndicatorList(IN group_id CHAR(36))
BEGIN
    SELECT i.id, i.label, i.description, i.list_order, i.visibility, i.risk_level, i.default_value, i.required,
           i.auto_fill_condition, i.change_datetime, i.change_user_id, i.group_id
    FROM Risk_Indicator i WHERE group_id IS NULL OR i.group_id = group_id ORDER BY i.list_order;
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorInsert$$
CREATE PROCEDURE procRiskIndicatorInsert(IN id CHAR(36), IN label VARCHAR(64), IN description LONGTEXT, IN list_order TINYINT UNSIGNED, IN visibility SMALLINT, IN risk_level TINYINT UNSIGNED, IN default_value VARCHAR(10), IN required VARCHAR(10), IN auto_fill_condition LONGTEXT, IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO Risk_Indicator (id, label, description, list_order, visibility, risk_level, default_value, required, auto_fill_condition, change_datetime, change_user_id)
    VALUES (id, label, description, list_order, visibility, risk_level, default_value, required, auto_fill_condition, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorModify$$
CREATE PROCEDURE procRiskIndicatorModify(IN id CHAR(36), IN label VARCHAR(64), IN description LONGTEXT, IN list_order TINYINT UNSIGNED, IN visibility SMALLINT, IN risk_level TINYINT UNSIGNED, IN default_value VARCHAR(10), IN required VARCHAR(10), IN auto_fill_condition LONGTEXT, IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    UPDATE Risk_Indicator i
       SET i.label = label, i.description = description, i.list_order = list_order, i.visibility = visibility,
           i.risk_level = risk_level, i.default_value = default_value, i.required = required,
           i.auto_fill_condition = auto_fill_condition, i.change_datetime = NOW(), i.change_user_id = change_user_id
     WHERE i.id = id;
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorDelete$$
CREATE PROCEDURE procRiskIndicatorDelete(IN id CHAR(36))
BEGIN
    DELETE i FROM Risk_Indicator i WHERE i.id = id;
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorGroupList$$
CREATE PROCEDURE procRiskIndicatorGroupList(IN facility_id CHAR(36))
BEGIN
    SELECT g.id, g.label, g.list_order, g.description, g.change_datetime, g.change_user_id, g.facility_id
    FROM Risk_Indicator_Group g WHERE facility_id IS NULL OR g.facility_id = facility_id OR g.facility_id IS NULL
    ORDER BY g.list_order;
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorGroupInsert$$
CREATE PROCEDURE procRiskIndicatorGroupInsert(IN id CHAR(36), IN facility_id CHAR(36), IN label VARCHAR(64), IN list_order TINYINT UNSIGNED, IN description LONGTEXT, IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO Risk_Indicator_Group (id, facility_id, label, list_order, description, change_datetime, change_user_id)
    VALUES (id, facility_id, label, list_order, description, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorGroupModify$$
CREATE PROCEDURE procRiskIndicatorGroupModify(IN id CHAR(36), IN label VARCHAR(64), IN list_order TINYINT UNSIGNED, IN description LONGTEXT, IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    UPDATE Risk_Indicator_Group g
       SET g.label = label, g.list_order = list_order, g.description = description, g.change_datetime = NOW(), g.change_user_id = change_user_id
     WHERE g.id = id;
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorGroupRemove$$
CREATE PROCEDURE procRiskIndicatorGroupRemove(IN id CHAR(36))
BEGIN
    UPDATE Risk_Indicator i SET i.group_id = NULL WHERE i.group_id = id;
    DELETE g FROM Risk_Indicator_Group g WHERE g.id = id;
END$$

-- procRiskIndicatorResultList: the results of an assessment (of one indicator group when given).
DROP PROCEDURE IF EXISTS procRiskIndicatorResultList$$
CREATE PROCEDURE procRiskIndicatorResultList(IN indicators_id CHAR(36), IN group_id CHAR(36))
BEGIN
    SELECT x.indicators_id, x.indicator_id, x.source_id, x.result, x.details, x.date_assessed, x.change_datetime, x.change_user_id
    FROM Risk_Indicator_Result x LEFT JOIN Risk_Indicator i ON i.id = x.indicator_id
    WHERE x.indicators_id = indicators_id AND (group_id IS NULL OR i.group_id = group_id)
    ORDER BY i.list_order;
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorResultInsert$$
CREATE PROCEDURE procRiskIndicatorResultInsert(IN indicators_id CHAR(36), IN indicator_id CHAR(36), IN source_id CHAR(36), IN result VARCHAR(1), IN details LONGTEXT, IN date_assessed DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO Risk_Indicator_Result (indicators_id, indicator_id, source_id, result, details, date_assessed, change_datetime, change_user_id)
    VALUES (indicators_id, indicator_id, source_id, result, details, date_assessed, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorResultModify$$
CREATE PROCEDURE procRiskIndicatorResultModify(IN indicators_id CHAR(36), IN indicator_id CHAR(36), IN source_id CHAR(36), IN result VARCHAR(1), IN details LONGTEXT, IN date_assessed DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    UPDATE Risk_Indicator_Result x
       SET x.source_id = source_id, x.result = result, x.details = details, x.date_assessed = date_assessed,
           x.change_datetime = NOW(), x.change_user_id = change_user_id
     WHERE x.indicators_id = indicators_id AND x.indicator_id = indicator_id;
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorResultDelete$$
CREATE PROCEDURE procRiskIndicatorResultDelete(IN indicators_id CHAR(36), IN indicator_id CHAR(36))
BEGIN
    DELETE x FROM Risk_Indicator_Result x WHERE x.indicators_id = indicators_id AND x.indicator_id = indicator_id;
END$$

-- procGetBabyRiskAssessments: a row per assessment and indicator: the baby's assessment history.
DROP PROCEDURE IF EXISTS procGetBabyRiskAssessments$$
CREATE PROCEDURE procGetBabyRiskAssessments(IN baby_id CHAR(36))
BEGIN
    SELECT r.id AS assessment_id, r.date_frozen, r.change_datetime, i.id AS indicator_id, i.label, x.result, x.details, x.date_assessed
    FROM Risk_Indicators r
    JOIN Risk_Indicator_Result x ON x.indicators_id = r.id
    JOIN Risk_Indicator i ON i.id = x.indicator_id
    WHERE r.baby_id = baby_id
    ORDER BY r.change_datetime, r.id, i.list_order;
END$$

-- procSaveAutoFillRisks: answers the indicators that have an auto-fill condition (a condition over
-- the Baby row b) in the baby's open (not frozen) assessment, making one when there is none.
-- Answers entered by hand (source_id not null) are kept, unless MANUAL_ENTRY is 'Y' and the answer
-- was left unknown.
DROP PROCEDURE IF EXISTS procSaveAutoFillRisks$$
CREATE PROCEDURE procSaveAutoFillRisks(IN baby_id CHAR(36), IN user_id VARCHAR(64), IN MANUAL_ENTRY VARCHAR(1))
BEGIN
    DECLARE v_done INT DEFAULT 0;
    DECLARE v_ind CHAR(36);
    DECLARE v_cond LONGTEXT;
    DECLARE v_assess CHAR(36);
    DECLARE cur CURSOR FOR SELECT i.id, i.auto_fill_condition FROM Risk_Indicator i
                           WHERE i.auto_fill_condition IS NOT NULL AND i.auto_fill_condition <> '' AND i.date_obsoleted IS NULL;
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET v_done = 1;
    SELECT r.id INTO v_assess FROM Risk_Indicators r WHERE r.baby_id = baby_id AND r.date_frozen IS NULL
     ORDER BY r.change_datetime DESC LIMIT 1;
    SET v_done = 0;
    IF v_assess IS NULL THEN
        SET v_assess = master.newid();
        INSERT INTO Risk_Indicators (id, baby_id, date_frozen, change_datetime, change_user_id) VALUES (v_assess, baby_id, NULL, NOW(), user_id);
    END IF;
    SET @ht_baby = baby_id;
    OPEN cur;
    read_loop: LOOP
        FETCH cur INTO v_ind, v_cond;
        IF v_done = 1 THEN LEAVE read_loop; END IF;
        SET @ht_sql = CONCAT('SELECT IF(COUNT(*) > 0, ''Y'', ''N'') INTO @ht_risk FROM Baby b WHERE b.id = ? AND (', v_cond, ')');
        PREPARE s FROM @ht_sql;
        EXECUTE s USING @ht_baby;
        DEALLOCATE PREPARE s;
        INSERT INTO Risk_Indicator_Result (indicators_id, indicator_id, source_id, result, details, date_assessed, change_datetime, change_user_id)
        VALUES (v_assess, v_ind, NULL, @ht_risk, 'Auto-filled', NOW(), NOW(), user_id)
        ON DUPLICATE KEY UPDATE
            result = IF(Risk_Indicator_Result.source_id IS NULL OR (MANUAL_ENTRY = 'Y' AND Risk_Indicator_Result.result = 'U'), VALUES(result), Risk_Indicator_Result.result),
            date_assessed = NOW(), change_datetime = NOW(), change_user_id = VALUES(change_user_id);
    END LOOP;
    CLOSE cur;
END$$

-- procCheckBabyRisk: whether the baby has a risk indicator answered Yes (HasRisk), and whether it
-- is deleted.
DROP PROCEDURE IF EXISTS procCheckBabyRisk$$
CREATE PROCEDURE procCheckBabyRisk(IN baby_id CHAR(36), IN facility_id CHAR(36), IN allow_lregen VARCHAR(1), IN include_ipl VARCHAR(1))
BEGIN
    SELECT IF(EXISTS (SELECT 1 FROM Risk_Indicators r JOIN Risk_Indicator_Result x ON x.indicators_id = r.id
                      WHERE r.baby_id = b.id AND x.result = 'Y'), 'Y', 'N') AS HasRisk,
           IFNULL(b.deleted, 'N') AS deleted
    FROM Baby b WHERE b.id = baby_id;
END$$

-- procBabyMessages: notes about the baby to show with its record (deceased, transferred out,
-- risk indicators, hearing loss confirmed).
DROP PROCEDURE IF EXISTS procBabyMessages$$
CREATE PROCEDURE procBabyMessages(IN baby_id CHAR(36))
BEGIN
    SELECT 'Baby is deceased' AS Message, 'D' AS flag FROM Baby b WHERE b.id = baby_id AND (b.deceased = 'Y' OR b.tracking_status = 'AD105D1A-B10F-ACE0-0000-000000000004')
    UNION ALL
    SELECT 'Baby was transferred out', 'T' FROM Baby b WHERE b.id = baby_id AND b.tracking_status = 'AD105D1A-B10F-ACE0-0000-000000000003'
    UNION ALL
    SELECT 'Baby has risk indicators', 'R' FROM Baby b WHERE b.id = baby_id
       AND EXISTS (SELECT 1 FROM Risk_Indicators r JOIN Risk_Indicator_Result x ON x.indicators_id = r.id WHERE r.baby_id = b.id AND x.result = 'Y')
    UNION ALL
    SELECT 'Baby has a confirmed hearing loss', 'H' FROM Baby b WHERE b.id = baby_id
       AND EXISTS (SELECT 1 FROM Hearing_Disposition h WHERE h.baby_id = b.id AND h.confirmed = 'Y'
                   AND h.disposition_type NOT IN ('0DD0BBBB-FA1C-4398-9230-045D3CE59603', '0DD0BBBB-FA1C-4398-9230-045D3CE59609'));
END$$

-- procPE_PostProcessBaby: with dostate 'Y' puts a baby without a state into its protocol's
-- starting state and returns the state; otherwise gives a baby without a tracking status "In
-- Progress", fills the auto-fill risks when dorisks is 'Y', and returns the tracking status.
DROP PROCEDURE IF EXISTS procPE_PostProcessBaby$$
CREATE PROCEDURE procPE_PostProcessBaby(IN baby_id CHAR(36), INOUT protocol_state CHAR(36), INOUT tracking_status CHAR(36), IN dostate VARCHAR(1), IN dorisks VARCHAR(1), IN centralized VARCHAR(1))
BEGIN
    IF dostate = 'Y' THEN
        UPDATE Baby b
           SET b.baby_state = (SELECT p.starting_state FROM HTProtocol p WHERE p.id = b.protocol_used), b.record_change_datetime = NOW()
         WHERE b.id = baby_id AND b.baby_state IS NULL AND b.protocol_used IS NOT NULL;
        SELECT b.baby_state INTO protocol_state FROM Baby b WHERE b.id = baby_id;
    ELSE
        UPDATE Baby b
           SET b.tracking_status = 'AD105D1A-B10F-ACE0-0000-000000000001', b.tstatus_change_datetime = NOW(), b.record_change_datetime = NOW()
         WHERE b.id = baby_id AND b.tracking_status IS NULL;
        IF dorisks = 'Y' THEN
            CALL procSaveAutoFillRisks(baby_id, 'system', 'N');
        END IF;
        SELECT b.tracking_status INTO tracking_status FROM Baby b WHERE b.id = baby_id;
    END IF;
END$$

-- ---------------------------------------------------------------------------------------------
-- Hearing disposition, amplification, enrollment (DsHearingDisposition, DsAmplification,
-- DsEnrollment)
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procHearingDispositionHistoryList$$
CREATE PROCEDURE procHearingDispositionHistoryList(IN baby_id CHAR(36))
BEGIN
    SELECT h.id, h.baby_id, h.confirmed, h.ear, h.confirmed_by_person_id,
           TRIM(CONCAT(IFNULL(p.first_name, ''), ' ', IFNULL(p.last_name, IFNULL(p.party_name, '')))) AS confirmed_by_person_FullName,
           h.disposition_type, h.degree_of_loss, h.configuration_of_loss, h.date_confirmed, h.date_evaluated,
           h.db_level, h.db_level_qualifier, h.change_datetime, h.change_user_id,
           d.code AS Degree_of_Loss_code, d.alt_code AS Degree_of_Loss_alt_code, d.description AS Degree_of_Loss_description,
           d.date_obsoleted AS Degree_of_Loss_date_obsoleted, d.visibility AS Degree_of_Loss_visibility, d.list_order AS Degree_of_Loss_list_order,
           t.code AS Disposition_Type_code, t.alt_code AS Disposition_Type_alt_code, t.description AS Disposition_Type_description,
           t.date_obsoleted AS Disposition_Type_date_obsoleted, t.visibility AS Disposition_Type_visibility, t.list_order AS Disposition_Type_list_order,
           c.code AS Configuration_of_Loss_code, c.alt_code AS Configuration_of_Loss_alt_code, c.description AS Configuration_of_Loss_description,
           c.date_obsoleted AS Configuration_of_Loss_date_obsoleted, c.visibility AS Configuration_of_Loss_visibility, c.list_order AS Configuration_of_Loss_list_order
    FROM Hearing_Disposition h
    LEFT JOIN Person p ON p.id = h.confirmed_by_person_id
    LEFT JOIN Degree_Of_Loss d ON d.code = h.degree_of_loss
    LEFT JOIN Disposition_Type t ON t.code = h.disposition_type
    LEFT JOIN Configuration_Of_Loss c ON c.code = h.configuration_of_loss
    WHERE h.baby_id = baby_id
    ORDER BY h.date_evaluated DESC, h.change_datetime DESC;
END$$

DROP PROCEDURE IF EXISTS procHearingDispositionInsert$$
CREATE PROCEDURE procHearingDispositionInsert(IN id CHAR(36), IN baby_id CHAR(36), IN confirmed VARCHAR(1), IN ear VARCHAR(1), IN confirmed_by_person_id CHAR(36), IN disposition_type CHAR(36), IN degree_of_loss CHAR(36), IN configuration_of_loss CHAR(36), IN date_confirmed DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(50), IN date_evaluated DATETIME)
BEGIN
    INSERT INTO Hearing_Disposition (id, baby_id, confirmed, ear, confirmed_by_person_id, disposition_type, degree_of_loss, configuration_of_loss, date_confirmed, change_datetime, change_user_id, date_evaluated)
    VALUES (id, baby_id, confirmed, ear, confirmed_by_person_id, disposition_type, degree_of_loss, configuration_of_loss, date_confirmed, NOW(), change_user_id, date_evaluated);
END$$

DROP PROCEDURE IF EXISTS procHearingDispositionModify$$
CREATE PROCEDURE procHearingDispositionModify(IN id CHAR(36), IN baby_id CHAR(36), IN confirmed VARCHAR(1), IN ear VARCHAR(1), IN confirmed_by_person_id CHAR(36), IN disposition_type CHAR(36), IN degree_of_loss CHAR(36), IN configuration_of_loss CHAR(36), IN date_confirmed DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(50), IN date_evaluated DATETIME)
BEGIN
    UPDATE Hearing_Disposition h
       SET h.baby_id = baby_id, h.confirmed = confirmed, h.ear = ear, h.confirmed_by_person_id = confirmed_by_person_id,
           h.disposition_type = disposition_type, h.degree_of_loss = degree_of_loss, h.configuration_of_loss = configuration_of_loss,
           h.date_confirmed = date_confirmed, h.date_evaluated = date_evaluated, h.change_datetime = NOW(), h.change_user_id = change_user_id
     WHERE h.id = id;
END$$

DROP PROCEDURE IF EXISTS procHearingDispositionDelete$$
CREATE PROCEDURE procHearingDispositionDelete(IN id CHAR(36))
BEGIN
    DELETE h FROM Hearing_Disposition h WHERE h.id = id;
END$$

DROP PROCEDURE IF EXISTS procAmplificationSelect$$
CREATE PROCEDURE procAmplificationSelect(IN babyID CHAR(36))
BEGIN
    SELECT a.id, a.baby_id, a.ear, a.type, a.style, a.processing_type, a.date_fitted, a.discontinued_date, a.manufacturer,
           a.model_number, a.serial_number, a.warranty_date, a.date_of_purchase, a.fitter_id,
           TRIM(CONCAT(IFNULL(p.first_name, ''), ' ', IFNULL(p.last_name, IFNULL(p.party_name, '')))) AS FullName,
           ty.description AS type_desc, st.description AS style_desc, pt.description AS processing_type_desc,
           a.change_datetime, a.change_user_id
    FROM Amplification a
    LEFT JOIN Person p ON p.id = a.fitter_id
    LEFT JOIN Amplification_Type ty ON ty.code = a.type
    LEFT JOIN Amplification_Style st ON st.code = a.style
    LEFT JOIN Processing_Type pt ON pt.code = a.processing_type
    WHERE a.baby_id = babyID
    ORDER BY a.date_fitted;
END$$

DROP PROCEDURE IF EXISTS procAmplificationInsert$$
CREATE PROCEDURE procAmplificationInsert(IN id CHAR(36), IN baby_id CHAR(36), IN ear VARCHAR(1), IN type CHAR(36), IN style CHAR(36), IN date_fitted DATETIME, IN discontinued_date DATETIME, IN manufacturer VARCHAR(64), IN model_number VARCHAR(40), IN serial_number VARCHAR(40), IN warranty_date DATETIME, IN date_of_purchase DATETIME, IN fitter_id CHAR(36), IN processing_type CHAR(36), IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO Amplification (id, baby_id, ear, type, style, date_fitted, discontinued_date, manufacturer, model_number, serial_number, warranty_date, date_of_purchase, fitter_id, processing_type, change_datetime, change_user_id)
    VALUES (id, baby_id, ear, type, style, date_fitted, discontinued_date, manufacturer, model_number, serial_number, warranty_date, date_of_purchase, fitter_id, processing_type, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procAmplificationUpdate$$
CREATE PROCEDURE procAmplificationUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN ear VARCHAR(1), IN type CHAR(36), IN style CHAR(36), IN date_fitted DATETIME, IN discontinued_date DATETIME, IN manufacturer VARCHAR(64), IN model_number VARCHAR(40), IN serial_number VARCHAR(40), IN warranty_date DATETIME, IN date_of_purchase DATETIME, IN fitter_id CHAR(36), IN change_datetime DATETIME, IN change_user_id VARCHAR(50), IN processing_type CHAR(36))
BEGIN
    UPDATE Amplification a
       SET a.baby_id = baby_id, a.ear = ear, a.type = type, a.style = style, a.date_fitted = date_fitted,
           a.discontinued_date = discontinued_date, a.manufacturer = manufacturer, a.model_number = model_number,
           a.serial_number = serial_number, a.warranty_date = warranty_date, a.date_of_purchase = date_of_purchase,
           a.fitter_id = fitter_id, a.processing_type = processing_type, a.change_datetime = NOW(), a.change_user_id = change_user_id
     WHERE a.id = id;
END$$

DROP PROCEDURE IF EXISTS procAmplificationDelete$$
CREATE PROCEDURE procAmplificationDelete(IN id CHAR(36))
BEGIN
    DELETE a FROM Amplification a WHERE a.id = id;
END$$

-- procEnrollmentSelectforBaby: the baby's enrollments; Age_At_Enrollment is in months from babyDOB.
DROP PROCEDURE IF EXISTS procEnrollmentSelectforBaby$$
CREATE PROCEDURE procEnrollmentSelectforBaby(IN baby_id CHAR(36), IN babyDOB DATETIME)
BEGIN
    SELECT e.id, e.baby_id, e.with_party_id, e.date_enrolled, e.service, e.activities, e.status, e.status_date,
           e.change_datetime, e.change_user_id, e.ht35_pkey, p.party_name AS EnrolledWithName, s.description AS StatusDesc,
           sv.description AS ServiceDesc,
           IFNULL(e.age_at_enrollment, IF(babyDOB IS NULL OR e.date_enrolled IS NULL, NULL, TIMESTAMPDIFF(MONTH, babyDOB, e.date_enrolled))) AS Age_At_Enrollment,
           e.private_fund
    FROM Enrollment e
    LEFT JOIN Party p ON p.id = e.with_party_id
    LEFT JOIN Enrollment_Status s ON s.code = e.status
    LEFT JOIN Service_Type sv ON sv.code = e.service
    WHERE e.baby_id = baby_id
    ORDER BY e.date_enrolled;
END$$

DROP PROCEDURE IF EXISTS procEnrollmentCreate$$
CREATE PROCEDURE procEnrollmentCreate(IN id CHAR(36), IN baby_id CHAR(36), IN with_party_id CHAR(36), IN date_enrolled DATETIME, IN service CHAR(36), IN activities LONGTEXT, IN status CHAR(36), IN status_date DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(50), IN ht35_pkey INT, IN private_fund VARCHAR(10))
BEGIN
    INSERT INTO Enrollment (id, baby_id, with_party_id, date_enrolled, service, activities, status, status_date, change_datetime, change_user_id, ht35_pkey, private_fund)
    VALUES (id, baby_id, with_party_id, date_enrolled, service, activities, status, status_date, NOW(), change_user_id, ht35_pkey, private_fund);
END$$

DROP PROCEDURE IF EXISTS procEnrollmentModify$$
CREATE PROCEDURE procEnrollmentModify(IN id CHAR(36), IN baby_id CHAR(36), IN with_party_id CHAR(36), IN date_enrolled DATETIME, IN service CHAR(36), IN activities LONGTEXT, IN status CHAR(36), IN status_date DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(50), IN ht35_pkey INT, IN Original_id CHAR(36), IN private_fund VARCHAR(10))
BEGIN
    UPDATE Enrollment e
       SET e.id = id, e.baby_id = baby_id, e.with_party_id = with_party_id, e.date_enrolled = date_enrolled, e.service = service,
           e.activities = activities, e.status = status, e.status_date = status_date, e.ht35_pkey = ht35_pkey,
           e.private_fund = private_fund, e.change_datetime = NOW(), e.change_user_id = change_user_id
     WHERE e.id = IFNULL(Original_id, id);
END$$

DROP PROCEDURE IF EXISTS procEnrollmentRemove$$
CREATE PROCEDURE procEnrollmentRemove(IN id CHAR(36))
BEGIN
    DELETE e FROM Enrollment e WHERE e.id = id;
END$$

-- ---------------------------------------------------------------------------------------------
-- Recommended actions (DsRecomAction)
-- ---------------------------------------------------------------------------------------------

-- procRecomActionSelect: the baby's recommended actions as DsRecomAction reads them; resp_party_name
-- names the responsible organization, else the responsible person.
DROP PROCEDURE IF EXISTS procRecomActionSelect$$
CREATE PROCEDURE procRecomActionSelect(IN baby_id CHAR(36))
BEGIN
    SELECT IF(rp.id IS NOT NULL, 'Y', 'N') AS is_Person, r.resp_person_id, rp.first_name AS resp_person_FName,
           rp.last_name AS resp_person_LName,
           NULLIF(CONCAT_WS(', ', NULLIF(rp.last_name, ''), NULLIF(rp.first_name, '')), '') AS resp_person_name,
           mp.first_name AS med_person_FName, mp.last_name AS med_person_LName,
           NULLIF(CONCAT_WS(', ', NULLIF(mp.last_name, ''), NULLIF(mp.first_name, '')), '') AS med_person_name,
           r.id AS recom_id, r.medical_person_id AS med_person_id, r.baby_id, r.date_confirmed AS confirm_date,
           r.date_recommended AS recom_date, r.type AS action_type_code, r.action_description AS description,
           IF(CHAR_LENGTH(r.action_description) > 27, CONCAT(LEFT(r.action_description, 24), '...'), r.action_description) AS shortNotes,
           r.target_dy, r.target_mo, r.target_yr, r.date_status_changed, r.change_datetime, r.change_user_id,
           CONCAT_WS('/', r.target_mo, r.target_dy, r.target_yr) AS target_date_str,
           r.status AS status_code, rs.description AS status, at.description AS action_type,
           CONCAT_WS(', ', b.last_name, b.first_name) AS baby_name,
           COALESCE(op.party_name, NULLIF(CONCAT_WS(', ', NULLIF(rp.last_name, ''), NULLIF(rp.first_name, '')), '')) AS resp_party_name, r.resp_party_id, r.contact_type
    FROM Recommended_Action r
    LEFT JOIN Person rp ON rp.id = r.resp_person_id
    LEFT JOIN Person mp ON mp.id = r.medical_person_id
    LEFT JOIN Party op ON op.id = r.resp_party_id
    LEFT JOIN Recommendation_Status rs ON rs.code = r.status
    LEFT JOIN Action_Type at ON at.code = r.type
    LEFT JOIN Baby b ON b.id = r.baby_id
    WHERE r.baby_id = baby_id
    ORDER BY r.date_recommended;
END$$

-- procRecActionsForFacilityList: the recommended actions of the facility's babies recommended in
-- a period.
DROP PROCEDURE IF EXISTS procRecActionsForFacilityList$$
CREATE PROCEDURE procRecActionsForFacilityList(IN facility_id CHAR(36), IN start_date DATETIME, IN end_date DATETIME)
BEGIN
    SELECT IF(rp.id IS NOT NULL, 'Y', 'N') AS is_Person, r.resp_person_id, rp.first_name AS resp_person_FName,
           rp.last_name AS resp_person_LName,
           NULLIF(CONCAT_WS(', ', NULLIF(rp.last_name, ''), NULLIF(rp.first_name, '')), '') AS resp_person_name,
           mp.first_name AS med_person_FName, mp.last_name AS med_person_LName,
           NULLIF(CONCAT_WS(', ', NULLIF(mp.last_name, ''), NULLIF(mp.first_name, '')), '') AS med_person_name,
           r.id AS recom_id, r.medical_person_id AS med_person_id, r.baby_id, r.date_confirmed AS confirm_date,
           r.date_recommended AS recom_date, r.type AS action_type_code, r.action_description AS description,
           IF(CHAR_LENGTH(r.action_description) > 27, CONCAT(LEFT(r.action_description, 24), '...'), r.action_description) AS shortNotes,
           r.target_dy, r.target_mo, r.target_yr, r.date_status_changed, r.change_datetime, r.change_user_id,
           CONCAT_WS('/', r.target_mo, r.target_dy, r.target_yr) AS target_date_str,
           r.status AS status_code, rs.description AS status, at.description AS action_type,
           CONCAT_WS(', ', b.last_name, b.first_name) AS baby_name, op.party_name AS resp_party_name, r.resp_party_id, r.contact_type
    FROM Recommended_Action r
    JOIN Party_Known_To_Facility k ON k.party_id = r.baby_id AND k.facility_id = facility_id
    LEFT JOIN Person rp ON rp.id = r.resp_person_id
    LEFT JOIN Person mp ON mp.id = r.medical_person_id
    LEFT JOIN Party op ON op.id = r.resp_party_id
    LEFT JOIN Recommendation_Status rs ON rs.code = r.status
    LEFT JOIN Action_Type at ON at.code = r.type
    LEFT JOIN Baby b ON b.id = r.baby_id
    WHERE (start_date IS NULL OR r.date_recommended >= start_date)
      AND (end_date IS NULL OR r.date_recommended < DATE_ADD(DATE(end_date), INTERVAL 1 DAY))
    ORDER BY r.date_recommended;
END$$

-- procRecomActionInsert: a new recommended action. target_months (when the target date parts are
-- not given) sets the target date that many months after the baby's birth; confirm_months likewise
-- the confirmation date; baby_basket_user_id puts the baby in that user's basket.
DROP PROCEDURE IF EXISTS procRecomActionInsert$$
CREATE PROCEDURE procRecomActionInsert(IN id CHAR(36), IN baby_id CHAR(36), IN medical_person_id CHAR(36), IN resp_person_id CHAR(36), IN date_confirmed DATETIME, IN date_recommended DATETIME, IN type CHAR(36), IN action_description LONGTEXT, IN target_dy TINYINT UNSIGNED, IN target_mo TINYINT UNSIGNED, IN target_yr SMALLINT, IN status CHAR(36), IN change_datetime DATETIME, IN change_user_id VARCHAR(50), IN resp_party_id CHAR(36), IN baby_basket_user_id CHAR(36), IN target_months INT, IN confirm_months INT, IN contact_type VARCHAR(36))
BEGIN
    DECLARE v_dob DATE;
    DECLARE v_target DATE;
    SELECT IFNULL(DATE(b.birth_datetime), STR_TO_DATE(CONCAT(b.birthdate_yr, '-', b.birthdate_mo, '-', b.birthdate_dy), '%Y-%m-%d'))
      INTO v_dob FROM Baby b WHERE b.id = baby_id;
    IF target_months IS NOT NULL AND target_yr IS NULL AND v_dob IS NOT NULL THEN
        SET v_target = DATE_ADD(v_dob, INTERVAL target_months MONTH);
        SET target_dy = DAY(v_target), target_mo = MONTH(v_target), target_yr = YEAR(v_target);
    END IF;
    IF confirm_months IS NOT NULL AND date_confirmed IS NULL AND v_dob IS NOT NULL THEN
        SET date_confirmed = DATE_ADD(v_dob, INTERVAL confirm_months MONTH);
    END IF;
    IF baby_basket_user_id IS NOT NULL THEN
        INSERT IGNORE INTO Baby_Basket (ht_user_id, baby_id, change_datetime, change_user_id) VALUES (baby_basket_user_id, baby_id, NOW(), change_user_id);
    END IF;
    INSERT INTO Recommended_Action (id, baby_id, medical_person_id, resp_person_id, date_confirmed, date_recommended, type, action_description, target_dy, target_mo, target_yr, status, date_status_changed, change_datetime, change_user_id, resp_party_id, contact_type)
    VALUES (id, baby_id, medical_person_id, resp_person_id, date_confirmed, IFNULL(date_recommended, NOW()), type, action_description, target_dy, target_mo, target_yr, status, NOW(), NOW(), change_user_id, resp_party_id, contact_type);
END$$

-- procRecomActionUpdate: the status change date moves when the status changes.
DROP PROCEDURE IF EXISTS procRecomActionUpdate$$
CREATE PROCEDURE procRecomActionUpdate(IN id CHAR(36), IN medical_person_id CHAR(36), IN resp_person_id CHAR(36), IN date_confirmed DATETIME, IN date_recommended DATETIME, IN type CHAR(36), IN action_description LONGTEXT, IN target_dy TINYINT UNSIGNED, IN target_mo TINYINT UNSIGNED, IN target_yr SMALLINT, IN status CHAR(36), IN change_datetime DATETIME, IN change_user_id VARCHAR(50), IN resp_party_id CHAR(36), IN contact_type VARCHAR(36))
BEGIN
    UPDATE Recommended_Action r
       SET r.date_status_changed = IF(r.status <=> status, r.date_status_changed, NOW()),
           r.medical_person_id = medical_person_id, r.resp_person_id = resp_person_id, r.date_confirmed = date_confirmed,
           r.date_recommended = date_recommended, r.type = type, r.action_description = action_description,
           r.target_dy = target_dy, r.target_mo = target_mo, r.target_yr = target_yr, r.status = status,
           r.resp_party_id = resp_party_id, r.contact_type = contact_type, r.change_datetime = NOW(), r.change_user_id = change_user_id
     WHERE r.id = id;
END$$

DROP PROCEDURE IF EXISTS procRecomActionDelete$$
CREATE PROCEDURE procRecomActionDelete(IN id CHAR(36))
BEGIN
    DELETE r FROM Recommended_Action r WHERE r.id = id;
END$$

-- procGetIDBasedOnName: the person with that last and first name (the earliest entered).
DROP PROCEDURE IF EXISTS procGetIDBasedOnName$$
CREATE PROCEDURE procGetIDBasedOnName(IN lastName VARCHAR(50), IN firstName VARCHAR(50), OUT person_id CHAR(36))
BEGIN
    SET person_id = NULL;
    SELECT p.id INTO person_id FROM Person p
    WHERE p.last_name = lastName AND IFNULL(p.first_name, '') = IFNULL(firstName, '') AND IFNULL(p.deleted, 'N') <> 'Y'
    ORDER BY p.entered_on LIMIT 1;
END$$

-- procRespOrgDDLForRecom: organisations (non-person parties) known to the facility, for the
-- responsible organisation of a recommendation.
DROP PROCEDURE IF EXISTS procRespOrgDDLForRecom$$
CREATE PROCEDURE procRespOrgDDLForRecom(IN facility_id CHAR(36))
BEGIN
    SELECT p.id AS org_id, p.party_name AS org_name
    FROM Party p JOIN Party_Known_To_Facility k ON k.party_id = p.id AND k.facility_id = facility_id
    WHERE IFNULL(p.is_person, 'N') <> 'Y' AND IFNULL(p.deleted, 'N') <> 'Y' AND p.id <> facility_id
      AND NOT EXISTS (SELECT 1 FROM Baby b WHERE b.id = p.id)
    ORDER BY p.party_name;
END$$

DELIMITER ;
