-- Procedures of the HT4Merge database for the importer (DataTranslator, UserDefinedImport), the
-- merger (Merger, SubjectViewMerger, SubjectRowMerger, MergerSilent) and the translation rules
-- (DacTranslatorRules), with the merge views and translation rules they read (seed rows).

-- Columns the staging adapters (DacHT4Merge) write that the staging tables lack.
ALTER TABLE `Person` ADD COLUMN IF NOT EXISTS `id` CHAR(36) NULL FIRST;
ALTER TABLE `Person` ADD COLUMN IF NOT EXISTS `IDNumber` VARCHAR(50) NULL;
ALTER TABLE `Person` ADD COLUMN IF NOT EXISTS `deceased` VARCHAR(10) NULL;
ALTER TABLE `Person` ADD COLUMN IF NOT EXISTS `deceased_date_dy` TINYINT UNSIGNED NULL;
ALTER TABLE `System_Person` ADD COLUMN IF NOT EXISTS `IDNumber` VARCHAR(50) NULL;
ALTER TABLE `Baby` ADD COLUMN IF NOT EXISTS `IDNumber` VARCHAR(50) NULL;
ALTER TABLE `Person_Assigned_Medical_ID_for_Birth_at_Facility` ADD COLUMN IF NOT EXISTS `baby_name` VARCHAR(50) NULL;
ALTER TABLE `Person_Assigned_Medical_ID_for_Birth_at_Facility` ADD COLUMN IF NOT EXISTS `baby_dob` DATETIME NULL;
ALTER TABLE `Person_Assigned_Medical_ID_for_Birth_at_Facility` ADD COLUMN IF NOT EXISTS `person_name` VARCHAR(102) NULL;
-- Staged code text is replaced by the code's id (procTranslateCodeValues).
ALTER TABLE `Test` MODIFY `result` VARCHAR(255) NULL;
-- The merger reads a staged baby's protocol state, tracking status, responsible facility and
-- protocol as ids (Merger.ProcessMergedBaby(s)).
ALTER TABLE `Baby` MODIFY `baby_state` CHAR(36) NULL, MODIFY `tracking_status` CHAR(36) NULL,
    MODIFY `responsible_facility` CHAR(36) NULL, MODIFY `protocol_used` CHAR(36) NULL;
-- Merge_View_SQL_Queue rows belong to a facility (Merger.AddCommandToSQLQueue).
ALTER TABLE `Merge_View_SQL_Queue` ADD COLUMN IF NOT EXISTS `facility_id` CHAR(36) NULL;
-- The merge level a view's commands, fields, filters and clues are for (NULL: every level).
ALTER TABLE `Merge_View_SQLCommand` ADD COLUMN IF NOT EXISTS `merge_level` INT NULL;
ALTER TABLE `Merge_View_Field` ADD COLUMN IF NOT EXISTS `merge_level` INT NULL;
ALTER TABLE `Merge_View_Filter` ADD COLUMN IF NOT EXISTS `merge_level` INT NULL;
ALTER TABLE `Match_Clue` ADD COLUMN IF NOT EXISTS `merge_level` INT NULL;

-- Translation rules (DacTranslatorRules, TranslatorRulesDataSet) live with the merge database.
CREATE TABLE IF NOT EXISTS `Code_Value_Mapping` (
    `ID` INT NOT NULL, `Merge_Table` VARCHAR(255) NULL, `Merge_Field` VARCHAR(255) NULL,
    `Convert_Table` VARCHAR(100) NULL, `Convert_Field` VARCHAR(255) NULL, `Convert_Value_Field` VARCHAR(255) NULL,
    `data_usage` VARCHAR(255) NULL, `Base_Table_Name` VARCHAR(255) NULL, `Base_Table_PK` VARCHAR(255) NULL,
    `Base_Table_FK` VARCHAR(255) NULL, `Update_Import_FilterSQL` LONGTEXT NULL, `merge_view_id` INT NULL,
    `Description_Field` VARCHAR(255) NULL, `non_code_length_minimum` TINYINT UNSIGNED NULL,
    PRIMARY KEY (`ID`)
);
CREATE TABLE IF NOT EXISTS `Data_Translation_Strategy` (
    `ID` INT NOT NULL, `for_data_model` INT NULL, `starting_action` INT NULL, `date_obsoleted` DATETIME NULL,
    `precedence` INT NULL, PRIMARY KEY (`ID`)
);
CREATE TABLE IF NOT EXISTS `Import_Data_Model` (
    `ID` INT NOT NULL, `Model_Name` VARCHAR(255) NULL, `Model_Version` VARCHAR(255) NULL,
    `SchemaFilePath` VARCHAR(255) NULL, PRIMARY KEY (`ID`)
);
CREATE TABLE IF NOT EXISTS `Translation_Action` (
    `ID` INT NOT NULL, `Action_Name` VARCHAR(255) NULL, `Parent_Action_ID` INT NULL,
    `Iterative_INIT_EXPR` LONGTEXT NULL, `Iterative_INCR_EXPR` LONGTEXT NULL, `Traverse_To_ID` VARCHAR(255) NULL,
    `Boolean_Expr` LONGTEXT NULL, `TRUE_Action_ID` INT NULL, `FALSE_Action_ID` INT NULL, `Precedence` INT NULL,
    `Action_Type` VARCHAR(255) NULL, `used_for_strategy` INT NULL, PRIMARY KEY (`ID`)
);
CREATE TABLE IF NOT EXISTS `Translation_Action_Parameter` (
    `ID` INT NOT NULL, `Action_ID` INT NULL, `Source_Field` VARCHAR(255) NULL, `Dest_table` VARCHAR(255) NULL,
    `Dest_Field` VARCHAR(255) NULL, `Copy_Value` LONGTEXT NULL, `Copy_Value_Data_Type` VARCHAR(255) NULL,
    `Transform_Function` LONGTEXT NULL, `Precedence` TINYINT UNSIGNED NULL, PRIMARY KEY (`ID`)
);

DELIMITER $$

-- ---------------------------------------------------------------------------------------------
-- Merge views (DacMergeViews, DacMergeMatcher)
-- ---------------------------------------------------------------------------------------------
DROP PROCEDURE IF EXISTS procMergeViewSelect$$
CREATE PROCEDURE procMergeViewSelect()
BEGIN
    SELECT v.ID, v.view_name, v.min_threshold, v.high_conf_threshold, v.view_sequence, v.is_end_view,
           v.primary_keys, v.MVDeps, v.mergedb_select_filter, v.base_table, v.alias_for
    FROM Merge_View v ORDER BY v.view_sequence, v.ID;
END$$

DROP PROCEDURE IF EXISTS procMergeViewDepSelect$$
CREATE PROCEDURE procMergeViewDepSelect()
BEGIN
    SELECT d.id, d.view_id, d.dependant_on_view, d.dep_order, d.for_key, d.prim_key, d.dep_type
    FROM Merge_View_Dependency d ORDER BY d.view_id, d.dep_order;
END$$

DROP PROCEDURE IF EXISTS procMergeViewFieldsSelect$$
CREATE PROCEDURE procMergeViewFieldsSelect(IN merge_level INT)
BEGIN
    SELECT f.ID, f.view_id, f.merge_field, f.dest_field, f.conv_function, f.overwrite_option, f.UI_usage, f.UI_sequence
    FROM Merge_View_Field f WHERE f.merge_level IS NULL OR f.merge_level = merge_level
    ORDER BY f.view_id, f.UI_sequence, f.ID;
END$$

DROP PROCEDURE IF EXISTS procMergeViewCommand$$
CREATE PROCEDURE procMergeViewCommand(IN merge_level INT)
BEGIN
    SELECT c.ID, c.view_id, c.command_text, c.command_type, c.command_order, c.fail_ok, c.real_command_text
    FROM Merge_View_SQLCommand c WHERE c.merge_level IS NULL OR c.merge_level = merge_level
    ORDER BY c.view_id, c.command_type, c.command_order;
END$$

DROP PROCEDURE IF EXISTS procMergeViewFilterSelect$$
CREATE PROCEDURE procMergeViewFilterSelect(IN for_view_id INT, IN merge_level INT)
BEGIN
    SELECT f.ID, f.view_id, f.sql_text, f.filter_sequence
    FROM Merge_View_Filter f
    WHERE f.view_id = for_view_id AND (f.merge_level IS NULL OR f.merge_level = merge_level)
    ORDER BY f.filter_sequence;
END$$

DROP PROCEDURE IF EXISTS procMergeClueSelectForView$$
CREATE PROCEDURE procMergeClueSelectForView(IN for_view_id INT, IN merge_level INT)
BEGIN
    SELECT c.ID, c.view_id, c.weight, c.merge_field, c.candidate_field, c.clue_function, c.clue_precision, c.clue_sequence
    FROM Match_Clue c
    WHERE c.view_id = for_view_id AND (c.merge_level IS NULL OR c.merge_level = merge_level)
    ORDER BY c.clue_sequence;
END$$

-- Rows of each merge view's staging table by merge status (ms: the status's name), of every
-- batch or of one; only the rows still to merge when only_pending_counts is 'Y'. A view's rows are
-- those its mergedb_select_filter picks (views sharing a table tell theirs apart), @batch_id being
-- the row's own batch.
DROP PROCEDURE IF EXISTS procViewStatusCounts$$
CREATE PROCEDURE procViewStatusCounts(IN batch_id CHAR(36), IN only_pending_counts CHAR(1))
BEGIN
    DECLARE done INT DEFAULT 0;
    DECLARE vname VARCHAR(100);
    DECLARE tname VARCHAR(100);
    DECLARE vfilter LONGTEXT;
    DECLARE sql_all LONGTEXT DEFAULT '';
    DECLARE cur CURSOR FOR
        SELECT v.view_name, COALESCE(v.alias_for, v.base_table, v.view_name), v.mergedb_select_filter FROM Merge_View v
        WHERE EXISTS (SELECT 1 FROM information_schema.columns c WHERE c.table_schema = DATABASE()
                      AND c.table_name = COALESCE(v.alias_for, v.base_table, v.view_name) AND c.column_name = 'batch_id')
        ORDER BY v.view_sequence;
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET done = 1;
    OPEN cur;
    l: LOOP
        FETCH cur INTO vname, tname, vfilter;
        IF done THEN LEAVE l; END IF;
        SET sql_all = CONCAT(sql_all, IF(sql_all = '', '', ' UNION ALL '),
            'SELECT ', QUOTE(vname), ' AS view_name, CASE t.merge_status WHEN 0 THEN ''Imported'' WHEN 1 THEN ''Matched''',
            ' WHEN 2 THEN ''Waiting For Manual Resolution'' WHEN 3 THEN ''No Match Found Added'' WHEN 4 THEN ''Merger Error Occurred''',
            ' WHEN 5 THEN ''Row Skipped'' WHEN 6 THEN ''Waiting For Dependants'' WHEN 11 THEN ''Unknown Codes'' END AS ms,',
            ' t.merge_status, t.batch_id, COUNT(*) AS c FROM (SELECT merge_status, batch_id FROM `', tname, '`',
            REPLACE(IFNULL(vfilter, ''), '@batch_id', CONCAT('`', tname, '`.batch_id')), ') t',
            ' WHERE (', IF(batch_id IS NULL, 'NULL', QUOTE(batch_id)), ' IS NULL OR t.batch_id = ', IF(batch_id IS NULL, 'NULL', QUOTE(batch_id)), ')',
            IF(only_pending_counts = 'Y', ' AND t.merge_status NOT IN (1,3,5)', ''),
            ' GROUP BY t.merge_status, t.batch_id');
    END LOOP;
    CLOSE cur;
    IF sql_all = '' THEN
        SET sql_all = 'SELECT CAST(NULL AS CHAR(100)) AS view_name, CAST(NULL AS CHAR) AS ms, CAST(NULL AS UNSIGNED) AS merge_status, CAST(NULL AS CHAR(36)) AS batch_id, 0 AS c FROM DUAL WHERE 1=0';
    END IF;
    SET @sql_vsc = sql_all;
    PREPARE st FROM @sql_vsc;
    EXECUTE st;
    DEALLOCATE PREPARE st;
END$$

-- ---------------------------------------------------------------------------------------------
-- Import batches (DacImportBatch)
-- ---------------------------------------------------------------------------------------------
DROP PROCEDURE IF EXISTS procBatchSelect$$
CREATE PROCEDURE procBatchSelect(IN facility_id CHAR(36), IN oldest_startdate DATETIME, IN batch_id CHAR(36), IN loadcounts CHAR(1))
BEGIN
    SELECT b.id, b.facility_id, b.data_source_id, b.start_datetime, b.stop_datetime, b.error_count, b.warning_count,
           b.batch_status,
           -- the batch's merge level and name are its merge source's (HiTrack_4 Equipment and its type)
           COALESCE(b.uses_merge_level, (SELECT t.uses_merge_level FROM HiTrack_4.Equipment e JOIN HiTrack_4.Equipment_Type t
               ON t.ID = e.Equipment_Type WHERE e.ID = b.data_source_id)) AS uses_merge_level,
           (SELECT e.EquipmentName FROM HiTrack_4.Equipment e WHERE e.ID = b.data_source_id) AS data_source,
           CASE WHEN loadcounts = 'Y' THEN
               (SELECT COUNT(*) FROM Baby x WHERE x.batch_id = b.id AND x.merge_status IN (0,2,4,6,11))
             + (SELECT COUNT(*) FROM Test x WHERE x.batch_id = b.id AND x.merge_status IN (0,2,4,6,11))
           ELSE b.pending_rows END AS pending_rows,
           b.source_file, b.association_method
    FROM Import_Batch b
    WHERE (facility_id IS NULL OR b.facility_id = facility_id)
      AND (batch_id IS NULL OR b.id = batch_id)
      -- the facility's list: the batches with work left (a merged batch's status is 0)
      AND (batch_id IS NOT NULL OR b.batch_status <> 0)
      AND (oldest_startdate IS NULL OR b.start_datetime >= oldest_startdate)
    ORDER BY b.start_datetime DESC;
    -- The batches' facilities with their name and protocol (003 ImportBatch.AddFacilityInfo).
    SELECT f.id AS facility_id, f.party_name,
           (SELECT MIN(p.protocol_id) FROM HiTrack_4.Protocol_Used_By_Facility p WHERE p.facility_id = f.id) AS protocol_id
    FROM HiTrack_4.Facility f
    WHERE f.id IN (SELECT b.facility_id FROM Import_Batch b WHERE (facility_id IS NULL OR b.facility_id = facility_id)
                   AND (batch_id IS NULL OR b.id = batch_id));
END$$

DROP PROCEDURE IF EXISTS procBatchCreate$$
CREATE PROCEDURE procBatchCreate(IN id CHAR(36), IN facility_id CHAR(36), IN data_source_id INT, IN start_datetime DATETIME,
    IN stop_datetime DATETIME, IN error_count INT, IN warning_count INT, IN batch_status INT, IN source_file VARCHAR(1024),
    IN association_method INT)
BEGIN
    INSERT INTO Import_Batch (id, facility_id, data_source_id, start_datetime, stop_datetime, error_count, warning_count,
        batch_status, source_file, association_method)
    VALUES (id, facility_id, data_source_id, start_datetime, stop_datetime, error_count, warning_count,
        batch_status, source_file, association_method);
END$$

DROP PROCEDURE IF EXISTS procBatchUpdate$$
CREATE PROCEDURE procBatchUpdate(IN id CHAR(36), IN facility_id CHAR(36), IN data_source_id INT, IN start_datetime DATETIME,
    IN stop_datetime DATETIME, IN error_count INT, IN warning_count INT, IN batch_status INT, IN Original_id CHAR(36),
    IN source_file VARCHAR(1024), IN association_method INT)
BEGIN
    UPDATE Import_Batch b SET b.id = id, b.facility_id = facility_id, b.data_source_id = data_source_id,
        b.start_datetime = start_datetime, b.stop_datetime = stop_datetime, b.error_count = error_count,
        b.warning_count = warning_count, b.batch_status = batch_status, b.source_file = source_file,
        b.association_method = association_method,
        -- the batch is saved when its import or merge ends: the rows it still holds to merge
        b.pending_rows = (SELECT COUNT(*) FROM Baby x WHERE x.batch_id = b.id AND x.merge_status IN (0,2,4,6,11))
                       + (SELECT COUNT(*) FROM Test x WHERE x.batch_id = b.id AND x.merge_status IN (0,2,4,6,11))
    WHERE b.id = Original_id;
END$$

DROP PROCEDURE IF EXISTS procBatchDelete$$
CREATE PROCEDURE procBatchDelete(IN Original_id CHAR(36))
BEGIN
    DELETE FROM Import_Batch WHERE id = Original_id;
END$$

-- ---------------------------------------------------------------------------------------------
-- Translation rules (DacTranslatorRules)
-- ---------------------------------------------------------------------------------------------
DROP PROCEDURE IF EXISTS procDataTranslationStrategySelect$$
CREATE PROCEDURE procDataTranslationStrategySelect(IN for_data_model INT)
BEGIN
    SELECT s.ID, s.for_data_model, s.starting_action, s.date_obsoleted, s.precedence
    FROM Data_Translation_Strategy s WHERE for_data_model IS NULL OR s.for_data_model = for_data_model
    ORDER BY s.precedence;
END$$

DROP PROCEDURE IF EXISTS procDataTranslationStrategyInsert$$
CREATE PROCEDURE procDataTranslationStrategyInsert(IN ID INT, IN for_data_model INT, IN starting_action INT, IN date_obsoleted DATETIME, IN precedence INT)
BEGIN
    INSERT INTO Data_Translation_Strategy (ID, for_data_model, starting_action, date_obsoleted, precedence)
    VALUES (ID, for_data_model, starting_action, date_obsoleted, precedence);
END$$

DROP PROCEDURE IF EXISTS procDataTranslationStrategyUpdate$$
CREATE PROCEDURE procDataTranslationStrategyUpdate(IN ID INT, IN for_data_model INT, IN starting_action INT, IN date_obsoleted DATETIME, IN precedence INT)
BEGIN
    UPDATE Data_Translation_Strategy s SET s.for_data_model = for_data_model, s.starting_action = starting_action,
        s.date_obsoleted = date_obsoleted, s.precedence = precedence
    WHERE s.ID = ID;
END$$

DROP PROCEDURE IF EXISTS procDataTranslationStrategyDelete$$
CREATE PROCEDURE procDataTranslationStrategyDelete(IN ID INT)
BEGIN
    DELETE FROM Data_Translation_Strategy WHERE Data_Translation_Strategy.ID = ID;
END$$

DROP PROCEDURE IF EXISTS procImportDataModelSelect$$
CREATE PROCEDURE procImportDataModelSelect(IN Import_Data_Model_ID INT)
BEGIN
    SELECT m.ID, m.Model_Name, m.Model_Version, m.SchemaFilePath
    FROM Import_Data_Model m WHERE Import_Data_Model_ID IS NULL OR m.ID = Import_Data_Model_ID;
END$$

DROP PROCEDURE IF EXISTS procTranslationActionSelect$$
CREATE PROCEDURE procTranslationActionSelect(IN for_strategy INT)
BEGIN
    SELECT a.ID, a.Action_Name, a.Parent_Action_ID, a.Iterative_INIT_EXPR, a.Iterative_INCR_EXPR, a.Traverse_To_ID,
           a.Boolean_Expr, a.TRUE_Action_ID, a.FALSE_Action_ID, a.Precedence, a.Action_Type, a.used_for_strategy
    FROM Translation_Action a WHERE for_strategy IS NULL OR a.used_for_strategy = for_strategy
    ORDER BY a.Parent_Action_ID, a.Precedence, a.ID;
END$$

DROP PROCEDURE IF EXISTS procTranslationActionInsert$$
CREATE PROCEDURE procTranslationActionInsert(IN ID INT, IN Action_Name VARCHAR(255), IN Parent_Action_ID INT,
    IN Iterative_INIT_EXPR LONGTEXT, IN Iterative_INCR_EXPR LONGTEXT, IN Traverse_To_ID VARCHAR(255), IN Boolean_Expr LONGTEXT,
    IN TRUE_Action_ID INT, IN FALSE_Action_ID INT, IN Precedence INT, IN Action_Type VARCHAR(255), IN used_for_strategy INT)
BEGIN
    INSERT INTO Translation_Action (ID, Action_Name, Parent_Action_ID, Iterative_INIT_EXPR, Iterative_INCR_EXPR, Traverse_To_ID,
        Boolean_Expr, TRUE_Action_ID, FALSE_Action_ID, Precedence, Action_Type, used_for_strategy)
    VALUES (ID, Action_Name, Parent_Action_ID, Iterative_INIT_EXPR, Iterative_INCR_EXPR, Traverse_To_ID,
        Boolean_Expr, TRUE_Action_ID, FALSE_Action_ID, Precedence, Action_Type, used_for_strategy);
END$$

DROP PROCEDURE IF EXISTS procTranslationActionUpdate$$
CREATE PROCEDURE procTranslationActionUpdate(IN ID INT, IN Action_Name VARCHAR(255), IN Parent_Action_ID INT,
    IN Iterative_INIT_EXPR LONGTEXT, IN Iterative_INCR_EXPR LONGTEXT, IN Traverse_To_ID VARCHAR(255), IN Boolean_Expr LONGTEXT,
    IN TRUE_Action_ID INT, IN FALSE_Action_ID INT, IN Precedence INT, IN Action_Type VARCHAR(255), IN used_for_strategy INT)
BEGIN
    UPDATE Translation_Action a SET a.Action_Name = Action_Name, a.Parent_Action_ID = Parent_Action_ID,
        a.Iterative_INIT_EXPR = Iterative_INIT_EXPR, a.Iterative_INCR_EXPR = Iterative_INCR_EXPR, a.Traverse_To_ID = Traverse_To_ID,
        a.Boolean_Expr = Boolean_Expr, a.TRUE_Action_ID = TRUE_Action_ID, a.FALSE_Action_ID = FALSE_Action_ID,
        a.Precedence = Precedence, a.Action_Type = Action_Type, a.used_for_strategy = used_for_strategy
    WHERE a.ID = ID;
END$$

DROP PROCEDURE IF EXISTS procTranslationActionDelete$$
CREATE PROCEDURE procTranslationActionDelete(IN ID INT)
BEGIN
    DELETE FROM Translation_Action WHERE Translation_Action.ID = ID;
END$$

DROP PROCEDURE IF EXISTS procTranslationActionParameterSelect$$
CREATE PROCEDURE procTranslationActionParameterSelect(IN for_strategy INT)
BEGIN
    SELECT p.ID, p.Action_ID, p.Source_Field, p.Dest_table, p.Dest_Field, p.Copy_Value, p.Copy_Value_Data_Type,
           p.Transform_Function, p.Precedence
    FROM Translation_Action_Parameter p
    WHERE for_strategy IS NULL
       OR p.Action_ID IN (SELECT a.ID FROM Translation_Action a WHERE a.used_for_strategy = for_strategy)
    ORDER BY p.Action_ID, p.Precedence, p.ID;
END$$

DROP PROCEDURE IF EXISTS procTranslationActionParameterInsert$$
CREATE PROCEDURE procTranslationActionParameterInsert(IN ID INT, IN Action_ID INT, IN Source_Field VARCHAR(255), IN Dest_table VARCHAR(255),
    IN Dest_Field VARCHAR(255), IN Copy_Value LONGTEXT, IN Copy_Value_Data_Type VARCHAR(255), IN Transform_Function LONGTEXT, IN Precedence INT)
BEGIN
    INSERT INTO Translation_Action_Parameter (ID, Action_ID, Source_Field, Dest_table, Dest_Field, Copy_Value, Copy_Value_Data_Type,
        Transform_Function, Precedence)
    VALUES (ID, Action_ID, Source_Field, Dest_table, Dest_Field, Copy_Value, Copy_Value_Data_Type, Transform_Function, Precedence);
END$$

DROP PROCEDURE IF EXISTS procTranslationActionParameterUpdate$$
CREATE PROCEDURE procTranslationActionParameterUpdate(IN ID INT, IN Action_ID INT, IN Source_Field VARCHAR(255), IN Dest_table VARCHAR(255),
    IN Dest_Field VARCHAR(255), IN Copy_Value LONGTEXT, IN Copy_Value_Data_Type VARCHAR(255), IN Transform_Function LONGTEXT, IN Precedence INT)
BEGIN
    UPDATE Translation_Action_Parameter p SET p.Action_ID = Action_ID, p.Source_Field = Source_Field, p.Dest_table = Dest_table,
        p.Dest_Field = Dest_Field, p.Copy_Value = Copy_Value, p.Copy_Value_Data_Type = Copy_Value_Data_Type,
        p.Transform_Function = Transform_Function, p.Precedence = Precedence
    WHERE p.ID = ID;
END$$

DROP PROCEDURE IF EXISTS procTranslationActionParameterDelete$$
CREATE PROCEDURE procTranslationActionParameterDelete(IN ID INT)
BEGIN
    DELETE FROM Translation_Action_Parameter WHERE Translation_Action_Parameter.ID = ID;
END$$

DROP PROCEDURE IF EXISTS procCodeValueMappingSelect$$
CREATE PROCEDURE procCodeValueMappingSelect()
BEGIN
    SELECT m.ID, m.Merge_Table, m.Merge_Field, m.Convert_Table, m.Convert_Field, m.Convert_Value_Field, m.data_usage,
           m.Base_Table_Name, m.Base_Table_PK, m.Base_Table_FK, m.Update_Import_FilterSQL, m.merge_view_id,
           m.Description_Field, m.non_code_length_minimum
    FROM Code_Value_Mapping m ORDER BY m.ID;
END$$

-- The strategy of a data model: the one of that precedence, or (precedence 0) the current one,
-- the not obsoleted strategy of the highest precedence.
DROP PROCEDURE IF EXISTS procStrategySelectForModel$$
CREATE PROCEDURE procStrategySelectForModel(IN data_model_id INT, IN precedence INT)
BEGIN
    SELECT s.ID FROM Data_Translation_Strategy s
    WHERE s.for_data_model = data_model_id
      AND ((COALESCE(precedence, 0) = 0 AND s.date_obsoleted IS NULL) OR s.precedence = precedence)
    ORDER BY s.precedence DESC LIMIT 1;
END$$

DROP PROCEDURE IF EXISTS procGetNextActionID$$
CREATE PROCEDURE procGetNextActionID(OUT NextID INT)
BEGIN
    SELECT COALESCE(MAX(a.ID), 0) + 1 INTO NextID FROM Translation_Action a;
END$$

DROP PROCEDURE IF EXISTS procGetNextActionParameterID$$
CREATE PROCEDURE procGetNextActionParameterID(OUT NextID INT)
BEGIN
    SELECT COALESCE(MAX(p.ID), 0) + 1 INTO NextID FROM Translation_Action_Parameter p;
END$$

-- ---------------------------------------------------------------------------------------------
-- Staging helpers (DacHT4Merge commands, DataTranslator, Merger)
-- ---------------------------------------------------------------------------------------------
DROP PROCEDURE IF EXISTS procGetNextGuid$$
CREATE PROCEDURE procGetNextGuid(OUT NextID CHAR(36))
BEGIN
    SET NextID = master.newid();
END$$

-- Sets merge_status on the parent rows (the view a child view depends on) of the batch whose
-- key is the child's key childkey and whose status is one of ListOfPrevMS (comma list).
DROP PROCEDURE IF EXISTS procCascadeUpMergeStatusForView$$
CREATE PROCEDURE procCascadeUpMergeStatusForView(IN childkey VARCHAR(100), IN facility_id CHAR(36), IN batch_id CHAR(36),
    IN child_view_id INT, IN merge_status INT, IN ListOfPrevMS VARCHAR(100))
BEGIN
    DECLARE done INT DEFAULT 0;
    DECLARE ptable VARCHAR(100);
    DECLARE pkey VARCHAR(100);
    DECLARE cur CURSOR FOR
        SELECT COALESCE(v.alias_for, v.base_table, v.view_name), COALESCE(d.prim_key, 'id')
        FROM Merge_View_Dependency d JOIN Merge_View v ON v.ID = d.dependant_on_view
        WHERE d.view_id = child_view_id;
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET done = 1;
    OPEN cur;
    l: LOOP
        FETCH cur INTO ptable, pkey;
        IF done THEN LEAVE l; END IF;
        SET @sql_cu = CONCAT('UPDATE `', ptable, '` SET merge_status = ', merge_status,
            ' WHERE `', pkey, '` = ', QUOTE(childkey), ' AND batch_id = ', QUOTE(batch_id),
            IF(COALESCE(ListOfPrevMS, '') = '', '', CONCAT(' AND FIND_IN_SET(merge_status, ', QUOTE(REPLACE(ListOfPrevMS, ' ', '')), ')')));
        PREPARE st FROM @sql_cu;
        EXECUTE st;
        DEALLOCATE PREPARE st;
    END LOOP;
    CLOSE cur;
END$$

-- res = the number of rows of the batch in the views that view_id depends on which still wait
-- (merge status imported, waiting or waiting for dependants), apart from exclude_self_cond.
DROP PROCEDURE IF EXISTS procCheckMergeDependency$$
CREATE PROCEDURE procCheckMergeDependency(IN view_id INT, IN merge_level INT, IN batch_id CHAR(36), IN exclude_self_cond VARCHAR(1000), INOUT res INT)
BEGIN
    DECLARE done INT DEFAULT 0;
    DECLARE ptable VARCHAR(100);
    DECLARE cur CURSOR FOR
        SELECT COALESCE(v.alias_for, v.base_table, v.view_name)
        FROM Merge_View_Dependency d JOIN Merge_View v ON v.ID = d.dependant_on_view
        WHERE d.view_id = view_id;
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET done = 1;
    SET res = 0;
    OPEN cur;
    l: LOOP
        FETCH cur INTO ptable;
        IF done THEN LEAVE l; END IF;
        SET @sql_cd = CONCAT('SELECT COUNT(*) INTO @n_cd FROM `', ptable, '` WHERE batch_id = ', QUOTE(batch_id),
            ' AND merge_status IN (0,2,6)', IF(COALESCE(exclude_self_cond, '') = '', '', CONCAT(' AND NOT (', exclude_self_cond, ')')));
        PREPARE st FROM @sql_cd;
        EXECUTE st;
        DEALLOCATE PREPARE st;
        SET res = res + @n_cd;
    END LOOP;
    CLOSE cur;
END$$

-- Dates of the batch a merge cannot take (before 1900 or after today) are cleared on the
-- staging rows; the count of rows changed is reported.
DROP PROCEDURE IF EXISTS procMarkInvalidDates$$
CREATE PROCEDURE procMarkInvalidDates(IN batch_id CHAR(36))
BEGIN
    UPDATE Test t SET t.test_date = NULL
    WHERE t.batch_id = batch_id AND (t.test_date < '1900-01-01' OR t.test_date > NOW() + INTERVAL 1 DAY);
    UPDATE Baby b SET b.birth_datetime = NULL
    WHERE b.batch_id = batch_id AND (b.birth_datetime < '1900-01-01' OR b.birth_datetime > NOW() + INTERVAL 1 DAY);
END$$

-- The batch's babies of a merge status, for Merger's read-ahead loop (exec procMergedbabySelect
-- 'batch', status): the id is the HiTrack_4 baby the staged one merged into (a baby matched to
-- another id keeps its own id here; its match history names the baby), which the loop processes.
DROP PROCEDURE IF EXISTS procMergedbabySelect$$
CREATE PROCEDURE procMergedbabySelect(IN batch_id CHAR(36), IN merge_status INT)
BEGIN
    SELECT COALESCE((SELECT h.primary_key FROM HiTrack_4.Match_History_Record h WHERE h.merge_view_id = 3 AND h.batch_id = b.batch_id
                     AND h.matched_to = b.id ORDER BY h.change_datetime DESC LIMIT 1), b.id) AS id,
           b.baby_state, b.tracking_status, b.responsible_facility, b.protocol_used
    FROM Baby b WHERE b.batch_id = batch_id AND b.merge_status = merge_status ORDER BY b.last_name, b.first_name, b.id;
END$$

-- Runs the SQL the merger queued for a view (view 0: every view) of the batch, oldest first,
-- at most rowlimit statements; rowlimit comes back 1 when more are queued, else 0. Queued text
-- is T-SQL: the main database is named HiTrack_4..table and ids are written '{id}'.
DROP PROCEDURE IF EXISTS procExecuteSQLQueueForView$$
CREATE PROCEDURE procExecuteSQLQueueForView(IN view_id INT, IN facility_id CHAR(36), IN batch_id CHAR(36), INOUT rowlimit INT)
BEGIN
    DECLARE qid INT;
    DECLARE qtext LONGTEXT;
    DECLARE n INT DEFAULT 0;
    DECLARE lim INT DEFAULT COALESCE(rowlimit, 4000);
    l: LOOP
        SET qid = NULL;
        SELECT q.id, q.sql_text INTO qid, qtext FROM Merge_View_SQL_Queue q
        WHERE q.batch_id = batch_id AND (view_id = 0 OR q.view_id = view_id) ORDER BY q.id LIMIT 1;
        IF qid IS NULL OR n >= lim THEN LEAVE l; END IF;
        SET @sql_q = REGEXP_REPLACE(REPLACE(qtext, '..', '.'), '''\\{([0-9A-Fa-f-]{36})\\}''', '''\\1''');
        -- 'if exists (query) delete ... else update ...' (the merger's key change of a person's
        -- races and ethnicities) deletes when the query finds a row, else updates.
        IF @sql_q REGEXP '^if exists \\(' THEN
            SET @sql_ex = CONCAT('SELECT EXISTS ', REGEXP_REPLACE(@sql_q, '^if exists (\\(.*\\)) (delete from .*) else (update .*)$', '\\1'), ' INTO @ex_q');
            PREPARE st FROM @sql_ex;
            EXECUTE st;
            DEALLOCATE PREPARE st;
            SET @sql_q = REGEXP_REPLACE(@sql_q, '^if exists (\\(.*\\)) (delete from .*) else (update .*)$', IF(@ex_q, '\\2', '\\3'));
        END IF;
        PREPARE st FROM @sql_q;
        EXECUTE st;
        DEALLOCATE PREPARE st;
        DELETE FROM Merge_View_SQL_Queue WHERE id = qid;
        SET n = n + 1;
    END LOOP;
    SET rowlimit = IF(qid IS NULL, 0, 1);
END$$

-- Whether rows of the batch still wait (not merged yet, waiting for a person or for their
-- dependants, unknown codes; a conversion: unknown codes): result 'Y' and the first such view's
-- name, else 'N' (the merger then purges the batch's rows).
DROP PROCEDURE IF EXISTS procManualWorkRequired$$
CREATE PROCEDURE procManualWorkRequired(IN batch_id CHAR(36), IN conversion_facility_id CHAR(36), OUT result CHAR(1),
    OUT waiting_view_name VARCHAR(100), IN conversion CHAR(1), IN data_usage VARCHAR(10))
BEGIN
    DECLARE done INT DEFAULT 0;
    DECLARE vname VARCHAR(100);
    DECLARE tname VARCHAR(100);
    DECLARE cur CURSOR FOR
        SELECT v.view_name, COALESCE(v.alias_for, v.base_table, v.view_name) FROM Merge_View v
        WHERE EXISTS (SELECT 1 FROM information_schema.columns c WHERE c.table_schema = DATABASE()
                      AND c.table_name = COALESCE(v.alias_for, v.base_table, v.view_name) AND c.column_name = 'merge_status')
        ORDER BY v.view_sequence;
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET done = 1;
    SET result = 'N';
    SET waiting_view_name = NULL;
    OPEN cur;
    l: LOOP
        FETCH cur INTO vname, tname;
        IF done THEN LEAVE l; END IF;
        SET @sql_mw = CONCAT('SELECT COUNT(*) INTO @n_mw FROM `', tname, '` WHERE batch_id = ', QUOTE(batch_id),
            ' AND merge_status IN (', IF(conversion = 'Y', '11', '0,2,6,11'), ')');
        PREPARE st FROM @sql_mw;
        EXECUTE st;
        DEALLOCATE PREPARE st;
        IF @n_mw > 0 THEN
            SET result = 'Y';
            SET waiting_view_name = vname;
            LEAVE l;
        END IF;
    END LOOP;
    CLOSE cur;
END$$

-- Code text in the batch's staging rows becomes the id of the row of Convert_Table (in
-- HiTrack_4) whose Convert_Field holds that text, for each Code_Value_Mapping of the table.
-- Text already an id is kept (checkforgids 'Y': only ids that exist are kept). unknown_code_count:
-- codes left that are neither; their rows get merge status 11 (unknown codes).
DROP PROCEDURE IF EXISTS procTranslateCodeValues$$
CREATE PROCEDURE procTranslateCodeValues(IN batch_id CHAR(36), OUT unknown_code_count INT, IN conv_facility_id CHAR(36),
    OUT waiting_view_name VARCHAR(100), IN association_method INT, IN freetext_batch CHAR(1), IN checkforgids CHAR(1),
    IN Convert_Table VARCHAR(100))
BEGIN
    DECLARE done INT DEFAULT 0;
    DECLARE mtable, mfield, cfield, cvfield VARCHAR(255);
    DECLARE cur CURSOR FOR
        SELECT m.Merge_Table, m.Merge_Field, m.Convert_Field, m.Convert_Value_Field FROM Code_Value_Mapping m
        WHERE m.Convert_Table = Convert_Table AND m.Merge_Table IS NOT NULL AND m.Merge_Field IS NOT NULL;
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET done = 1;
    SET unknown_code_count = 0;
    SET waiting_view_name = NULL;
    OPEN cur;
    l: LOOP
        FETCH cur INTO mtable, mfield, cfield, cvfield;
        IF done THEN LEAVE l; END IF;
        SET @sql_tc = CONCAT('UPDATE `', mtable, '` m JOIN HiTrack_4.`', Convert_Table, '` c ON UPPER(TRIM(c.`', cfield, '`)) = UPPER(TRIM(m.`', mfield, '`))',
            ' SET m.`', mfield, '` = c.`', cvfield, '` WHERE m.batch_id = ', QUOTE(batch_id),
            ' AND NOT m.`', mfield, '` REGEXP ''^[0-9A-Fa-f]{8}-[0-9A-Fa-f]{4}-[0-9A-Fa-f]{4}-[0-9A-Fa-f]{4}-[0-9A-Fa-f]{12}$''');
        PREPARE st FROM @sql_tc;
        EXECUTE st;
        DEALLOCATE PREPARE st;
        SET @sql_tc = CONCAT('UPDATE `', mtable, '` m SET m.merge_status = 11 WHERE m.batch_id = ', QUOTE(batch_id),
            ' AND m.`', mfield, '` IS NOT NULL AND m.`', mfield, '` <> '''' AND (NOT m.`', mfield, '` REGEXP ''^[0-9A-Fa-f]{8}-[0-9A-Fa-f]{4}-[0-9A-Fa-f]{4}-[0-9A-Fa-f]{4}-[0-9A-Fa-f]{12}$''',
            IF(checkforgids = 'Y', CONCAT(' OR NOT EXISTS (SELECT 1 FROM HiTrack_4.`', Convert_Table, '` c WHERE c.`', cvfield, '` = m.`', mfield, '`)'), ''), ')');
        PREPARE st FROM @sql_tc;
        EXECUTE st;
        SET unknown_code_count = unknown_code_count + ROW_COUNT();
        DEALLOCATE PREPARE st;
    END LOOP;
    CLOSE cur;
END$$

-- A conversion's staged rows go straight into HiTrack_4: each staging table of a merge view
-- whose rows are still imported (0) inserts the columns it shares with its HiTrack_4 table.
DROP PROCEDURE IF EXISTS procBulkInsertFromBatch$$
CREATE PROCEDURE procBulkInsertFromBatch(IN batch_id CHAR(36), IN conversion_facility_id CHAR(36))
BEGIN
    DECLARE done INT DEFAULT 0;
    DECLARE tname VARCHAR(100);
    DECLARE collist LONGTEXT;
    DECLARE cur CURSOR FOR
        SELECT DISTINCT COALESCE(v.alias_for, v.base_table, v.view_name) FROM Merge_View v ORDER BY v.view_sequence;
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET done = 1;
    OPEN cur;
    l: LOOP
        FETCH cur INTO tname;
        IF done THEN LEAVE l; END IF;
        SET collist = NULL;
        SELECT GROUP_CONCAT(CONCAT('`', m.column_name, '`')) INTO collist
        FROM information_schema.columns m JOIN information_schema.columns h
          ON h.table_schema = 'HiTrack_4' AND h.table_name = m.table_name AND h.column_name = m.column_name
        WHERE m.table_schema = DATABASE() AND m.table_name = tname;
        IF collist IS NOT NULL AND EXISTS (SELECT 1 FROM information_schema.columns c WHERE c.table_schema = DATABASE()
                AND c.table_name = tname AND c.column_name = 'merge_status') THEN
            SET @sql_bi = CONCAT('INSERT IGNORE INTO HiTrack_4.`', tname, '` (', collist, ') SELECT ', collist, ' FROM `', tname,
                '` WHERE batch_id = ', QUOTE(batch_id), ' AND merge_status = 0');
            PREPARE st FROM @sql_bi;
            EXECUTE st;
            DEALLOCATE PREPARE st;
            SET @sql_bi = CONCAT('UPDATE `', tname, '` SET merge_status = 3 WHERE batch_id = ', QUOTE(batch_id), ' AND merge_status = 0');
            PREPARE st FROM @sql_bi;
            EXECUTE st;
            DEALLOCATE PREPARE st;
        END IF;
    END LOOP;
    CLOSE cur;
END$$

DELIMITER ;

-- ---------------------------------------------------------------------------------------------
-- Seed: the merge views of a screening equipment's data (babies with their screening events and
-- tests) at every merge level, and the translation rules of the screening equipment XML data
-- model. Merge view ids are Merger.MergeViews' values. The merger reads the merge database with
-- the 'S' command_text (+ mergedb_select_filter), searches HiTrack_4 with the 'S'
-- real_command_text + each filter's sql_text (an 'and' condition, as the manual merge's own), scores
-- candidates with the clues, and writes with
-- the 'I' (insert, in command_order) and 'U' commands ("CSF,table,fields": the fields of
-- Merge_View_Field an update may overwrite). @field is the merge row's value, written with a
-- space after it.
-- The rest of a baby's record: 110_seed_merge_views_record.sql.
-- ---------------------------------------------------------------------------------------------
INSERT IGNORE INTO Merge_View (ID, view_name, min_threshold, high_conf_threshold, view_sequence, is_end_view, primary_keys, MVDeps, mergedb_select_filter, base_table, alias_for) VALUES
  (5, 'Facility', 50, 100, 1, 'N', 'id', 0, ' where facility.batch_id = @batch_id', NULL, NULL),
  (3, 'Baby', 50, 100, 2, 'N', 'id', 0, ' where baby.batch_id = @batch_id', NULL, NULL),
  (7, 'Event', 50, 100, 16, 'N', 'id', 0, ' where event.batch_id = @batch_id', NULL, NULL),
  (8, 'Test', 50, 100, 17, 'N', 'ID', 0, ' where test.batch_id = @batch_id', NULL, NULL),
  -- The merger keeps its counts in arrays indexed up to the highest view id it loads, and reads
  -- them for every Merger.MergeViews id (the highest: Change_log, 44); this view has no commands.
  (44, 'Change_log', 50, 100, 28, 'Y', 'id', 1, ' where change_log.batch_id = @batch_id', NULL, NULL);

-- A baby matched to another baby's id takes its events along, an event its tests, and a facility
-- its babies and events (status dependencies: the merger rewrites the staged children's keys, and
-- a system item is in use while a row of a dependant view refers to it).
INSERT IGNORE INTO Merge_View_Dependency (id, view_id, dependant_on_view, dep_order, for_key, prim_key, dep_type) VALUES
  (1, 7, 3, 1, 'baby_id', 'id', 'S'),
  (2, 8, 7, 1, 'event_id', 'id', 'S'),
  (3, 3, 5, 1, 'birthing_facility_id', 'id', 'S'),
  (4, 7, 5, 2, 'facility_id', 'id', 'S');

INSERT IGNORE INTO Merge_View_SQLCommand (ID, view_id, command_text, command_type, command_order, fail_ok, real_command_text, merge_level) VALUES
  (51, 5, 'select * from facility', 'S', 1, 'N', 'select facility.* from facility where 1=1 ', NULL),
  (52, 5, 'insert into party (id, is_person, party_name, alt_id, visibility, deleted, change_datetime, change_user_id, entered_on) values (@id , ''N'', @party_name , @alt_id , 1, ''N'', getdate(), ''merger_process'', getdate())', 'I', 1, 'N', NULL, NULL),
  (53, 5, 'insert into facility (id, is_person, party_name, alt_id, visibility, deleted, facility_type, facility_code, change_datetime, change_user_id) values (@id , ''N'', @party_name , @alt_id , 1, ''N'', @facility_type , @facility_code , getdate(), ''merger_process'')', 'I', 2, 'N', NULL, NULL),
  (54, 5, 'CSF,facility,party_name', 'U', 1, 'N', NULL, NULL),
  -- a baby candidate brings its medical id at its birth facility (the manual merge keeps the site's)
  (31, 3, 'select * from baby', 'S', 1, 'N', 'select baby.*, IDNumber from baby left join person_assigned_medical_id_for_birth_at_facility on person_id = baby.id and facility_id = birthing_facility_id where 1=1 ', NULL),
  (32, 3, 'insert into party (id, is_person, party_name, visibility, deleted, change_datetime, change_user_id, entered_on) values (@id , ''Y'', @party_name , 1, ''N'', @change_datetime , @change_user_id , getdate())', 'I', 1, 'N', NULL, NULL),
  (33, 3, 'insert into baby (id, is_person, person_type, last_name, first_name, middle_names, gender, birth_datetime, weight, brn, multiple, birth_order, nursery_level_code, parent_screening_consent, parent_data_sharing_consent, consent_given_verbally, deceased, visibility, deleted, responsible_facility, birthing_facility_id, protocol_used, baby_state, tracking_status, baby_ehdi_stage, gestation_period, total_days_in_any_nicu, current_location, last_coalesce_date, data_entry_complete, deceased_date_dy, deceased_date_mo, deceased_date_yr, national_id, birthdate_dy, birthdate_mo, birthdate_yr, suffix, honorific, preferred_name, job_title, preferred_language_code, system_use_type, party_name, alt_id, preferred_locator, mom_admission, duration_of_labor, delivery_type, baby_discharge, mom_discharge, birth_datetime_option, ht35_UniqueID, change_datetime, change_user_id, entered_on) values (@id , ''Y'', isnull(@person_type , ''B''), @last_name , @first_name , @middle_names , @gender , @birth_datetime , @weight , @brn , @multiple , @birth_order , @nursery_level_code , isnull(@parent_screening_consent , ''N''), isnull(@parent_data_sharing_consent , ''N''), isnull(@consent_given_verbally , ''N''), isnull(@deceased , ''N''), isnull(@visibility , 1), isnull(@deleted , ''N''), isnull(@responsible_facility , @source_facility ), @birthing_facility_id , @protocol_used , @baby_state , @tracking_status , @baby_ehdi_stage , @gestation_period , @total_days_in_any_nicu , @current_location , @last_coalesce_date , @data_entry_complete , @deceased_date_dy , @deceased_date_mo , @deceased_date_yr , @national_id , @birthdate_dy , @birthdate_mo , @birthdate_yr , @suffix , @honorific , @preferred_name , @job_title , @preferred_language_code , @system_use_type , @party_name , @alt_id , @preferred_locator , @mom_admission , @duration_of_labor , @delivery_type , @baby_discharge , @mom_discharge , @birth_datetime_option , @ht35_UniqueID , @change_datetime , @change_user_id , getdate())', 'I', 2, 'N', NULL, NULL),
  (34, 3, 'insert into baby_computed_data (baby_id, change_datetime, change_user_id) values (@id , getdate(), ''merger_process'')', 'I', 3, 'Y', NULL, NULL),
  (35, 3, 'CSF,baby,last_name,first_name,middle_names,gender,birth_datetime,weight,brn,gestation_period,total_days_in_any_nicu', 'U', 1, 'N', NULL, NULL),
  (71, 7, 'select * from event', 'S', 1, 'N', 'select event.* from event where 1=1 ', NULL),
  (72, 7, 'insert into event (id, baby_id, facility_id, medical_person_id, event_status_code, stage_code, nursery_level_code, event_date, event_type, change_datetime, change_user_id) values (@id , @baby_id , @facility_id , @medical_person_id , @event_status_code , @stage_code , @nursery_level_code , @event_date , @event_type , @change_datetime , @change_user_id )', 'I', 1, 'N', NULL, NULL),
  (73, 7, 'CSF,event,event_date,event_type', 'U', 1, 'N', NULL, NULL),
  (81, 8, 'select * from test', 'S', 1, 'N', 'select test.* from test where 1=1 ', NULL),
  (82, 8, 'insert into test (ID, event_id, test_type, screener_id, ear, result, test_invalid, reason_for_invalid, click_vs_tone, wave_v, conduction, tymp_probe_frequency, click_db_level, click_db_level_qualifier, equip_test_id, merge_source_id, test_date, scale, ht35_pkey, change_datetime, change_user_id) values (@ID , @event_id , @test_type , @screener_id , @ear , @result , @test_invalid , @reason_for_invalid , @click_vs_tone , @wave_v , @conduction , @tymp_probe_frequency , @click_db_level , @click_db_level_qualifier , @equip_test_id , @merge_source_id , @test_date , @scale , @ht35_pkey , @change_datetime , @change_user_id )', 'I', 1, 'N', NULL, NULL),
  (83, 8, 'CSF,test,ear,result,test_date', 'U', 1, 'N', NULL, NULL);

INSERT IGNORE INTO Merge_View_Field (ID, view_id, merge_field, dest_field, conv_function, overwrite_option, UI_usage, UI_sequence, merge_level) VALUES
  (51, 5, 'party_name', 'party_name', NULL, 'N', 'P', 1, NULL),
  (31, 3, 'last_name', 'last_name', NULL, 'N', 'P', 1, NULL),
  (32, 3, 'first_name', 'first_name', NULL, 'N', 'P', 2, NULL),
  (33, 3, 'middle_names', 'middle_names', NULL, 'N', 'U', 3, NULL),
  (34, 3, 'gender', 'gender', NULL, 'N', 'U', 4, NULL),
  (35, 3, 'birth_datetime', 'birth_datetime', NULL, 'N', 'U', 5, NULL),
  (36, 3, 'weight', 'weight', NULL, 'N', 'U', 6, NULL),
  (37, 3, 'brn', 'brn', NULL, 'N', 'U', 7, NULL),
  (38, 3, 'gestation_period', 'gestation_period', NULL, 'N', 'U', 8, NULL),
  (39, 3, 'total_days_in_any_nicu', 'total_days_in_any_nicu', NULL, 'N', 'U', 9, NULL),
  (71, 7, 'event_date', 'event_date', NULL, 'N', 'U', 1, NULL),
  (72, 7, 'event_type', 'event_type', NULL, 'N', 'P', 2, NULL),
  (81, 8, 'ear', 'ear', NULL, 'N', 'P', 1, NULL),
  (82, 8, 'result', 'result', NULL, 'N', 'P', 2, NULL),
  (83, 8, 'test_date', 'test_date', NULL, 'N', 'U', 3, NULL),
  (84, 8, 'test_type', 'test_type', NULL, 'N', 'P', 4, NULL);

-- Candidate searches, tried in filter_sequence order until a high confidence match: the same
-- row again, then (babies) the same name and birth date, or the same birth date and medical id.
INSERT IGNORE INTO Merge_View_Filter (ID, view_id, sql_text, filter_sequence, merge_level) VALUES
  (51, 5, 'and facility.id = @id ', 1, NULL),
  (52, 5, 'and facility.party_name = @party_name ', 2, NULL),
  (31, 3, 'and baby.id = @id ', 1, NULL),
  (32, 3, 'and baby.last_name = @last_name and baby.birth_datetime = @birth_datetime ', 2, NULL),
  (33, 3, 'and IDNumber = @IDNumber and baby.birth_datetime = @birth_datetime ', 3, NULL),
  (71, 7, 'and event.id = @id ', 1, NULL),
  (81, 8, 'and test.ID = @ID ', 1, NULL);

INSERT IGNORE INTO Match_Clue (ID, view_id, weight, merge_field, candidate_field, clue_function, clue_precision, clue_sequence, merge_level) VALUES
  (51, 5, 100, 'id', 'id', 'STREQUAL', 0, 1, NULL),
  (52, 5, 100, 'party_name', 'party_name', 'STREQUAL', 0, 2, NULL),
  (31, 3, 100, 'id', 'id', 'STREQUAL', 0, 1, NULL),
  (32, 3, 40, 'last_name', 'last_name', 'STREQUAL', 0, 2, NULL),
  (33, 3, 40, 'birth_datetime', 'birth_datetime', 'DATEEQUAL', 0, 3, NULL),
  (34, 3, 20, 'first_name', 'first_name', 'STREQUAL', 0, 4, NULL),
  (35, 3, 20, 'IDNumber', 'IDNumber', 'STREQUAL', 0, 5, NULL),
  (71, 7, 100, 'id', 'id', 'STREQUAL', 0, 1, NULL),
  (81, 8, 100, 'ID', 'ID', 'STREQUAL', 0, 1, NULL);

-- Code text of the staged tests becomes the code of HiTrack_4's code tables.
INSERT IGNORE INTO Code_Value_Mapping (ID, Merge_Table, Merge_Field, Convert_Table, Convert_Field, Convert_Value_Field, data_usage, Base_Table_Name, Base_Table_PK, Base_Table_FK, Update_Import_FilterSQL, merge_view_id, Description_Field, non_code_length_minimum) VALUES
  (1, 'Test', 'test_type', 'Test_Type', 'description', 'code', 'U', 'Test', 'ID', NULL, NULL, 8, 'description', 0),
  (2, 'Test', 'result', 'Test_Result', 'description', 'code', 'U', 'Test', 'ID', NULL, NULL, 8, 'description', 0);

-- The screening equipment XML data model: one <Screening> element per test, with the baby's and
-- the test's fields. For each row: the baby (a new one only when the baby differs from the
-- previous row's), then its screening event and the test, and the new baby's medical id (its MRN)
-- at the file's facility.
INSERT IGNORE INTO Import_Data_Model (ID, Model_Name, Model_Version, SchemaFilePath) VALUES
  (30, 'Screening Equipment XML', '1', NULL);

INSERT IGNORE INTO Data_Translation_Strategy (ID, for_data_model, starting_action, date_obsoleted, precedence) VALUES
  (30, 30, 3001, NULL, 1);

INSERT IGNORE INTO Translation_Action (ID, Action_Name, Parent_Action_ID, Iterative_INIT_EXPR, Iterative_INCR_EXPR, Traverse_To_ID, Boolean_Expr, TRUE_Action_ID, FALSE_Action_ID, Precedence, Action_Type, used_for_strategy) VALUES
  (3001, 'Each screening', NULL, 'Screening', 'NEXTROW', NULL, 'currentrow#<totalrows', NULL, NULL, 1, 'I', 30),
  (3002, 'Baby', 3001, NULL, NULL, NULL, 'prevsourcerowdifffield,MRN', NULL, NULL, 1, 'C', 30),
  (3003, 'Event and test', 3001, NULL, NULL, NULL, NULL, NULL, NULL, 2, 'S', 30),
  (3004, 'Screening event', 3003, NULL, NULL, NULL, NULL, NULL, NULL, 1, 'C', 30),
  (3005, 'Test', 3003, NULL, NULL, NULL, NULL, NULL, NULL, 2, 'C', 30),
  (3006, 'Medical ID', 3001, NULL, NULL, NULL, 'prevsourcerowdifffield,MRN', NULL, NULL, 3, 'C', 30);

INSERT IGNORE INTO Translation_Action_Parameter (ID, Action_ID, Source_Field, Dest_table, Dest_Field, Copy_Value, Copy_Value_Data_Type, Transform_Function, Precedence) VALUES
  (30021, 3002, 'NEWID', 'Baby', 'id', NULL, NULL, NULL, 1),
  (30022, 3002, 'LastName', 'Baby', 'last_name', NULL, NULL, NULL, 2),
  (30023, 3002, 'FirstName', 'Baby', 'first_name', NULL, NULL, NULL, 3),
  (30024, 3002, 'Gender', 'Baby', 'gender', NULL, NULL, NULL, 4),
  (30025, 3002, 'BirthDate', 'Baby', 'birth_datetime', NULL, NULL, NULL, 5),
  (30026, 3002, 'MRN', 'Baby', 'IDNumber', NULL, NULL, NULL, 6),
  (30027, 3002, 'FACILITYID', 'Baby', 'birthing_facility_id', NULL, NULL, NULL, 7),
  (30028, 3002, NULL, 'Baby', 'parent_screening_consent', 'N', 'String', NULL, 8),
  (30029, 3002, NULL, 'Baby', 'parent_data_sharing_consent', 'N', 'String', NULL, 9),
  (30030, 3002, NULL, 'Baby', 'consent_given_verbally', 'N', 'String', NULL, 10),
  (30031, 3002, NULL, 'Baby', 'deceased', 'N', 'String', NULL, 11),
  (30032, 3002, NULL, 'Baby', 'deleted', 'N', 'String', NULL, 12),
  (30033, 3002, NULL, 'Baby', 'visibility', '1', 'Int16', NULL, 13),
  (30034, 3002, 'FACILITYID', 'Baby', 'responsible_facility', NULL, NULL, NULL, 14),
  (30041, 3004, 'NEWID', 'Event', 'id', NULL, NULL, NULL, 1),
  (30042, 3004, 'PARENTID', 'Event', 'baby_id', NULL, NULL, NULL, 2),
  (30043, 3004, 'FACILITYID', 'Event', 'facility_id', NULL, NULL, NULL, 3),
  (30044, 3004, 'TestDate', 'Event', 'event_date', NULL, NULL, NULL, 4),
  (30045, 3004, NULL, 'Event', 'event_type', 'S', 'String', NULL, 5),
  -- an equipment's screening is an inpatient one (the stage its most conclusive results count in)
  (30046, 3004, NULL, 'Event', 'stage_code', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'String', NULL, 6),
  -- a screening the equipment recorded is complete (the screening page's save reads every event's status)
  (30047, 3004, NULL, 'Event', 'event_status_code', 'EE00BBBB-FA1C-4398-9230-045D3CE59604', 'String', NULL, 7),
  (30051, 3005, 'NEWID', 'Test', 'ID', NULL, NULL, NULL, 1),
  (30052, 3005, 'PARENTID', 'Test', 'event_id', NULL, NULL, NULL, 2),
  (30053, 3005, 'TestType', 'Test', 'test_type', NULL, NULL, NULL, 3),
  (30054, 3005, 'Ear', 'Test', 'ear', NULL, NULL, NULL, 4),
  (30055, 3005, 'Result', 'Test', 'result', NULL, NULL, NULL, 5),
  (30056, 3005, 'TestDate', 'Test', 'test_date', NULL, NULL, NULL, 6),
  (30057, 3005, 'TestID', 'Test', 'equip_test_id', NULL, NULL, NULL, 7),
  (30061, 3006, 'PARENTID', 'Person_Assigned_Medical_ID', 'person_id', NULL, NULL, NULL, 1),
  (30062, 3006, 'PARENTID', 'Person_Assigned_Medical_ID', 'birth_id', NULL, NULL, NULL, 2),
  (30063, 3006, 'FACILITYID', 'Person_Assigned_Medical_ID', 'facility_id', NULL, NULL, NULL, 3),
  (30064, 3006, 'MRN', 'Person_Assigned_Medical_ID', 'IDNumber', NULL, NULL, NULL, 4);

-- ---------------------------------------------------------------------------------------------
-- Staging tables (DacHT4Merge): Select by merge status, key and batch (an empty id selects all),
-- Create, Update, Delete.
-- ---------------------------------------------------------------------------------------------
DELIMITER $$

DROP PROCEDURE IF EXISTS procMatchCandidateSelect$$
CREATE PROCEDURE procMatchCandidateSelect(IN facility_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Match_Candidate` t WHERE (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`Object_ID` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procMatchCandidateCreate$$
CREATE PROCEDURE procMatchCandidateCreate(IN id CHAR(36), IN Object_ID CHAR(36), IN view_id INT, IN Candidate_ID1 VARCHAR(50), IN Candidate_ID2 VARCHAR(50), IN Candidate_ID3 VARCHAR(50), IN confidence DOUBLE, IN batch_id CHAR(36), IN human_clue VARCHAR(50))
BEGIN
    INSERT INTO `Match_Candidate` (`id`, `Object_ID`, `view_id`, `Candidate_ID1`, `Candidate_ID2`, `Candidate_ID3`, `confidence`, `batch_id`, `human_clue`) VALUES (id, Object_ID, view_id, Candidate_ID1, Candidate_ID2, Candidate_ID3, confidence, batch_id, human_clue);
END$$

DROP PROCEDURE IF EXISTS procMatchCandidateUpdate$$
CREATE PROCEDURE procMatchCandidateUpdate(IN id CHAR(36), IN Object_ID CHAR(36), IN view_id INT, IN Candidate_ID1 VARCHAR(50), IN Candidate_ID2 VARCHAR(50), IN Candidate_ID3 VARCHAR(50), IN confidence DOUBLE, IN batch_id CHAR(36), IN human_clue VARCHAR(50))
BEGIN
    UPDATE `Match_Candidate` t SET t.`id` = id, t.`Object_ID` = Object_ID, t.`view_id` = view_id, t.`Candidate_ID1` = Candidate_ID1, t.`Candidate_ID2` = Candidate_ID2, t.`Candidate_ID3` = Candidate_ID3, t.`confidence` = confidence, t.`batch_id` = batch_id, t.`human_clue` = human_clue WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procMatchCandidateDelete$$
CREATE PROCEDURE procMatchCandidateDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Match_Candidate` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procAddressSelect$$
CREATE PROCEDURE procAddressSelect(IN merge_status INT, IN party_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Address` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(party_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`party_id` = party_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procAddressCreate$$
CREATE PROCEDURE procAddressCreate(IN id CHAR(36), IN party_id CHAR(36), IN status_code VARCHAR(50), IN purpose VARCHAR(50), IN source VARCHAR(50), IN confidence_level DOUBLE, IN start_date_dy INT, IN start_date_mo INT, IN start_date_yr INT, IN end_date_dy INT, IN end_date_mo INT, IN end_date_yr INT, IN address_type VARCHAR(50), IN address_use VARCHAR(50), IN line_1 VARCHAR(50), IN line_2 VARCHAR(50), IN line_3 VARCHAR(50), IN city_state_zip_equiv VARCHAR(50), IN city VARCHAR(50), IN county VARCHAR(50), IN state VARCHAR(50), IN zip VARCHAR(50), IN country VARCHAR(50), IN PO_Box VARCHAR(50), IN zip4 VARCHAR(50), IN carrier_route_code VARCHAR(50), IN postal_country_code VARCHAR(50), IN postal_state_code VARCHAR(50), IN delivery_point VARCHAR(50), IN longitude DOUBLE, IN latitude DOUBLE, IN CASS_certified VARCHAR(50), IN CASS_certified_on DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Address` (`id`, `party_id`, `status_code`, `purpose`, `source`, `confidence_level`, `start_date_dy`, `start_date_mo`, `start_date_yr`, `end_date_dy`, `end_date_mo`, `end_date_yr`, `address_type`, `address_use`, `line_1`, `line_2`, `line_3`, `city_state_zip_equiv`, `city`, `county`, `state`, `zip`, `country`, `PO_Box`, `zip4`, `carrier_route_code`, `postal_country_code`, `postal_state_code`, `delivery_point`, `longitude`, `latitude`, `CASS_certified`, `CASS_certified_on`, `change_datetime`, `change_user_id`, `merge_status`, `ht35_pkey`, `batch_id`) VALUES (id, party_id, status_code, purpose, source, confidence_level, start_date_dy, start_date_mo, start_date_yr, end_date_dy, end_date_mo, end_date_yr, address_type, address_use, line_1, line_2, line_3, city_state_zip_equiv, city, county, state, zip, country, PO_Box, zip4, carrier_route_code, postal_country_code, postal_state_code, delivery_point, longitude, latitude, CASS_certified, CASS_certified_on, change_datetime, change_user_id, merge_status, ht35_pkey, batch_id);
END$$

DROP PROCEDURE IF EXISTS procAddressUpdate$$
CREATE PROCEDURE procAddressUpdate(IN id CHAR(36), IN party_id CHAR(36), IN status_code VARCHAR(50), IN purpose VARCHAR(50), IN source VARCHAR(50), IN confidence_level DOUBLE, IN start_date_dy INT, IN start_date_mo INT, IN start_date_yr INT, IN end_date_dy INT, IN end_date_mo INT, IN end_date_yr INT, IN address_type VARCHAR(50), IN address_use VARCHAR(50), IN line_1 VARCHAR(50), IN line_2 VARCHAR(50), IN line_3 VARCHAR(50), IN city_state_zip_equiv VARCHAR(50), IN city VARCHAR(50), IN county VARCHAR(50), IN state VARCHAR(50), IN zip VARCHAR(50), IN country VARCHAR(50), IN PO_Box VARCHAR(50), IN zip4 VARCHAR(50), IN carrier_route_code VARCHAR(50), IN postal_country_code VARCHAR(50), IN postal_state_code VARCHAR(50), IN delivery_point VARCHAR(50), IN longitude DOUBLE, IN latitude DOUBLE, IN CASS_certified VARCHAR(50), IN CASS_certified_on DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Address` t SET t.`id` = id, t.`party_id` = party_id, t.`status_code` = status_code, t.`purpose` = purpose, t.`source` = source, t.`confidence_level` = confidence_level, t.`start_date_dy` = start_date_dy, t.`start_date_mo` = start_date_mo, t.`start_date_yr` = start_date_yr, t.`end_date_dy` = end_date_dy, t.`end_date_mo` = end_date_mo, t.`end_date_yr` = end_date_yr, t.`address_type` = address_type, t.`address_use` = address_use, t.`line_1` = line_1, t.`line_2` = line_2, t.`line_3` = line_3, t.`city_state_zip_equiv` = city_state_zip_equiv, t.`city` = city, t.`county` = county, t.`state` = state, t.`zip` = zip, t.`country` = country, t.`PO_Box` = PO_Box, t.`zip4` = zip4, t.`carrier_route_code` = carrier_route_code, t.`postal_country_code` = postal_country_code, t.`postal_state_code` = postal_state_code, t.`delivery_point` = delivery_point, t.`longitude` = longitude, t.`latitude` = latitude, t.`CASS_certified` = CASS_certified, t.`CASS_certified_on` = CASS_certified_on, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procAddressDelete$$
CREATE PROCEDURE procAddressDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Address` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procAliasSelect$$
CREATE PROCEDURE procAliasSelect(IN merge_status INT, IN person_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Alias` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(person_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`person_id` = person_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procAliasCreate$$
CREATE PROCEDURE procAliasCreate(IN id CHAR(36), IN person_id CHAR(36), IN last_name VARCHAR(50), IN first_name VARCHAR(50), IN middle_names VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Alias` (`id`, `person_id`, `last_name`, `first_name`, `middle_names`, `change_datetime`, `change_user_id`, `merge_status`, `batch_id`) VALUES (id, person_id, last_name, first_name, middle_names, change_datetime, change_user_id, merge_status, batch_id);
END$$

DROP PROCEDURE IF EXISTS procAliasUpdate$$
CREATE PROCEDURE procAliasUpdate(IN id CHAR(36), IN person_id CHAR(36), IN last_name VARCHAR(50), IN first_name VARCHAR(50), IN middle_names VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Alias` t SET t.`id` = id, t.`person_id` = person_id, t.`last_name` = last_name, t.`first_name` = first_name, t.`middle_names` = middle_names, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procAliasDelete$$
CREATE PROCEDURE procAliasDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Alias` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procAmplificationSelect$$
CREATE PROCEDURE procAmplificationSelect(IN merge_status INT, IN baby_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Amplification` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(baby_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`baby_id` = baby_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procAmplificationCreate$$
CREATE PROCEDURE procAmplificationCreate(IN id CHAR(36), IN baby_id CHAR(36), IN ear VARCHAR(50), IN type VARCHAR(50), IN style VARCHAR(50), IN date_fitted DATETIME, IN discontinued_date DATETIME, IN manufacturer VARCHAR(50), IN model_number VARCHAR(50), IN serial_number VARCHAR(50), IN warranty_date DATETIME, IN date_of_purchase DATETIME, IN fitter_id VARCHAR(50), IN processing_type VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Amplification` (`id`, `baby_id`, `ear`, `type`, `style`, `date_fitted`, `discontinued_date`, `manufacturer`, `model_number`, `serial_number`, `warranty_date`, `date_of_purchase`, `fitter_id`, `processing_type`, `change_datetime`, `change_user_id`, `merge_status`, `ht35_pkey`, `batch_id`) VALUES (id, baby_id, ear, type, style, date_fitted, discontinued_date, manufacturer, model_number, serial_number, warranty_date, date_of_purchase, fitter_id, processing_type, change_datetime, change_user_id, merge_status, ht35_pkey, batch_id);
END$$

DROP PROCEDURE IF EXISTS procAmplificationUpdate$$
CREATE PROCEDURE procAmplificationUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN ear VARCHAR(50), IN type VARCHAR(50), IN style VARCHAR(50), IN date_fitted DATETIME, IN discontinued_date DATETIME, IN manufacturer VARCHAR(50), IN model_number VARCHAR(50), IN serial_number VARCHAR(50), IN warranty_date DATETIME, IN date_of_purchase DATETIME, IN fitter_id VARCHAR(50), IN processing_type VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Amplification` t SET t.`id` = id, t.`baby_id` = baby_id, t.`ear` = ear, t.`type` = type, t.`style` = style, t.`date_fitted` = date_fitted, t.`discontinued_date` = discontinued_date, t.`manufacturer` = manufacturer, t.`model_number` = model_number, t.`serial_number` = serial_number, t.`warranty_date` = warranty_date, t.`date_of_purchase` = date_of_purchase, t.`fitter_id` = fitter_id, t.`processing_type` = processing_type, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procAmplificationDelete$$
CREATE PROCEDURE procAmplificationDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Amplification` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procAudiogramSelect$$
CREATE PROCEDURE procAudiogramSelect(IN merge_status INT, IN baby_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Audiogram` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(baby_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`baby_id` = baby_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`ID` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procAudiogramCreate$$
CREATE PROCEDURE procAudiogramCreate(IN ID CHAR(36), IN title VARCHAR(50), IN date_created DATETIME, IN Event_id CHAR(36), IN baby_id CHAR(36), IN facility_id VARCHAR(50), IN medical_person_id VARCHAR(50), IN event_status_code VARCHAR(50), IN stage_code VARCHAR(50), IN nursery_level_code VARCHAR(50), IN event_date DATETIME, IN event_type VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Audiogram` (`ID`, `title`, `date_created`, `Event_id`, `baby_id`, `facility_id`, `medical_person_id`, `event_status_code`, `stage_code`, `nursery_level_code`, `event_date`, `event_type`, `change_datetime`, `change_user_id`, `merge_status`, `batch_id`) VALUES (ID, title, date_created, Event_id, baby_id, facility_id, medical_person_id, event_status_code, stage_code, nursery_level_code, event_date, event_type, change_datetime, change_user_id, merge_status, batch_id);
END$$

DROP PROCEDURE IF EXISTS procAudiogramUpdate$$
CREATE PROCEDURE procAudiogramUpdate(IN ID CHAR(36), IN title VARCHAR(50), IN date_created DATETIME, IN Event_id CHAR(36), IN baby_id CHAR(36), IN facility_id VARCHAR(50), IN medical_person_id VARCHAR(50), IN event_status_code VARCHAR(50), IN stage_code VARCHAR(50), IN nursery_level_code VARCHAR(50), IN event_date DATETIME, IN event_type VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Audiogram` t SET t.`ID` = ID, t.`title` = title, t.`date_created` = date_created, t.`Event_id` = Event_id, t.`baby_id` = baby_id, t.`facility_id` = facility_id, t.`medical_person_id` = medical_person_id, t.`event_status_code` = event_status_code, t.`stage_code` = stage_code, t.`nursery_level_code` = nursery_level_code, t.`event_date` = event_date, t.`event_type` = event_type, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`ID` <=> ID;
END$$

DROP PROCEDURE IF EXISTS procAudiogramDelete$$
CREATE PROCEDURE procAudiogramDelete(IN ID CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Audiogram` t WHERE t.`ID` <=> ID AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procBabySelect$$
CREATE PROCEDURE procBabySelect(IN merge_status INT, IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Baby` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procBabyCreate$$
CREATE PROCEDURE procBabyCreate(IN id CHAR(36), IN nursery_level_code VARCHAR(50), IN total_days_in_any_nicu INT, IN current_location VARCHAR(50), IN parent_screening_consent VARCHAR(50), IN parent_data_sharing_consent VARCHAR(50), IN consent_given_verbally VARCHAR(50), IN last_coalesce_date DATETIME, IN baby_state VARCHAR(50), IN responsible_facility VARCHAR(50), IN data_entry_complete VARCHAR(50), IN protocol_used VARCHAR(50), IN person_type VARCHAR(50), IN deceased_date_dy INT, IN deceased_date_mo INT, IN deceased_date_yr INT, IN deceased VARCHAR(50), IN last_name VARCHAR(50), IN first_name VARCHAR(50), IN middle_names VARCHAR(50), IN national_id VARCHAR(50), IN birthdate_dy INT, IN birthdate_mo INT, IN birthdate_yr INT, IN suffix VARCHAR(50), IN honorific VARCHAR(50), IN preferred_name VARCHAR(50), IN gender VARCHAR(50), IN job_title VARCHAR(50), IN preferred_language_code VARCHAR(50), IN system_use_type VARCHAR(50), IN party_name VARCHAR(50), IN alt_id VARCHAR(50), IN visibility INT, IN preferred_locator CHAR(36), IN deleted VARCHAR(50), IN change_user_id VARCHAR(30), IN change_datetime DATETIME, IN mom_admission DATETIME, IN gestation_period INT, IN brn VARCHAR(50), IN birth_datetime DATETIME, IN weight INT, IN multiple VARCHAR(50), IN birth_order INT, IN duration_of_labor INT, IN delivery_type VARCHAR(50), IN baby_discharge DATETIME, IN mom_discharge DATETIME, IN birthing_facility_id VARCHAR(50), IN birth_datetime_option INT, IN merge_status INT, IN IDNumber VARCHAR(50), IN baby_ehdi_stage VARCHAR(50), IN tracking_status VARCHAR(50), IN ht35_UniqueID VARCHAR(50), IN source_facility VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Baby` (`id`, `nursery_level_code`, `total_days_in_any_nicu`, `current_location`, `parent_screening_consent`, `parent_data_sharing_consent`, `consent_given_verbally`, `last_coalesce_date`, `baby_state`, `responsible_facility`, `data_entry_complete`, `protocol_used`, `person_type`, `deceased_date_dy`, `deceased_date_mo`, `deceased_date_yr`, `deceased`, `last_name`, `first_name`, `middle_names`, `national_id`, `birthdate_dy`, `birthdate_mo`, `birthdate_yr`, `suffix`, `honorific`, `preferred_name`, `gender`, `job_title`, `preferred_language_code`, `system_use_type`, `party_name`, `alt_id`, `visibility`, `preferred_locator`, `deleted`, `change_user_id`, `change_datetime`, `mom_admission`, `gestation_period`, `brn`, `birth_datetime`, `weight`, `multiple`, `birth_order`, `duration_of_labor`, `delivery_type`, `baby_discharge`, `mom_discharge`, `birthing_facility_id`, `birth_datetime_option`, `merge_status`, `IDNumber`, `baby_ehdi_stage`, `tracking_status`, `ht35_UniqueID`, `source_facility`, `batch_id`) VALUES (id, nursery_level_code, total_days_in_any_nicu, current_location, parent_screening_consent, parent_data_sharing_consent, consent_given_verbally, last_coalesce_date, baby_state, responsible_facility, data_entry_complete, protocol_used, person_type, deceased_date_dy, deceased_date_mo, deceased_date_yr, deceased, last_name, first_name, middle_names, national_id, birthdate_dy, birthdate_mo, birthdate_yr, suffix, honorific, preferred_name, gender, job_title, preferred_language_code, system_use_type, party_name, alt_id, visibility, preferred_locator, deleted, change_user_id, change_datetime, mom_admission, gestation_period, brn, birth_datetime, weight, multiple, birth_order, duration_of_labor, delivery_type, baby_discharge, mom_discharge, birthing_facility_id, birth_datetime_option, merge_status, IDNumber, baby_ehdi_stage, tracking_status, ht35_UniqueID, source_facility, batch_id);
END$$

DROP PROCEDURE IF EXISTS procBabyUpdate$$
CREATE PROCEDURE procBabyUpdate(IN id CHAR(36), IN nursery_level_code VARCHAR(50), IN total_days_in_any_nicu INT, IN current_location VARCHAR(50), IN parent_screening_consent VARCHAR(50), IN parent_data_sharing_consent VARCHAR(50), IN consent_given_verbally VARCHAR(50), IN last_coalesce_date DATETIME, IN baby_state VARCHAR(50), IN responsible_facility VARCHAR(50), IN data_entry_complete VARCHAR(50), IN protocol_used VARCHAR(50), IN person_type VARCHAR(50), IN deceased_date_dy INT, IN deceased_date_mo INT, IN deceased_date_yr INT, IN deceased VARCHAR(50), IN last_name VARCHAR(50), IN first_name VARCHAR(50), IN middle_names VARCHAR(50), IN national_id VARCHAR(50), IN birthdate_dy INT, IN birthdate_mo INT, IN birthdate_yr INT, IN suffix VARCHAR(50), IN honorific VARCHAR(50), IN preferred_name VARCHAR(50), IN gender VARCHAR(50), IN job_title VARCHAR(50), IN preferred_language_code VARCHAR(50), IN system_use_type VARCHAR(50), IN party_name VARCHAR(50), IN alt_id VARCHAR(50), IN visibility INT, IN preferred_locator CHAR(36), IN deleted VARCHAR(50), IN change_user_id VARCHAR(30), IN change_datetime DATETIME, IN mom_admission DATETIME, IN gestation_period INT, IN brn VARCHAR(50), IN birth_datetime DATETIME, IN weight INT, IN multiple VARCHAR(50), IN birth_order INT, IN duration_of_labor INT, IN delivery_type VARCHAR(50), IN baby_discharge DATETIME, IN mom_discharge DATETIME, IN birthing_facility_id VARCHAR(50), IN birth_datetime_option INT, IN merge_status INT, IN IDNumber VARCHAR(50), IN baby_ehdi_stage VARCHAR(50), IN tracking_status VARCHAR(50), IN ht35_UniqueID VARCHAR(50), IN source_facility VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    UPDATE `Baby` t SET t.`id` = id, t.`nursery_level_code` = nursery_level_code, t.`total_days_in_any_nicu` = total_days_in_any_nicu, t.`current_location` = current_location, t.`parent_screening_consent` = parent_screening_consent, t.`parent_data_sharing_consent` = parent_data_sharing_consent, t.`consent_given_verbally` = consent_given_verbally, t.`last_coalesce_date` = last_coalesce_date, t.`baby_state` = baby_state, t.`responsible_facility` = responsible_facility, t.`data_entry_complete` = data_entry_complete, t.`protocol_used` = protocol_used, t.`person_type` = person_type, t.`deceased_date_dy` = deceased_date_dy, t.`deceased_date_mo` = deceased_date_mo, t.`deceased_date_yr` = deceased_date_yr, t.`deceased` = deceased, t.`last_name` = last_name, t.`first_name` = first_name, t.`middle_names` = middle_names, t.`national_id` = national_id, t.`birthdate_dy` = birthdate_dy, t.`birthdate_mo` = birthdate_mo, t.`birthdate_yr` = birthdate_yr, t.`suffix` = suffix, t.`honorific` = honorific, t.`preferred_name` = preferred_name, t.`gender` = gender, t.`job_title` = job_title, t.`preferred_language_code` = preferred_language_code, t.`system_use_type` = system_use_type, t.`party_name` = party_name, t.`alt_id` = alt_id, t.`visibility` = visibility, t.`preferred_locator` = preferred_locator, t.`deleted` = deleted, t.`change_user_id` = change_user_id, t.`change_datetime` = change_datetime, t.`mom_admission` = mom_admission, t.`gestation_period` = gestation_period, t.`brn` = brn, t.`birth_datetime` = birth_datetime, t.`weight` = weight, t.`multiple` = multiple, t.`birth_order` = birth_order, t.`duration_of_labor` = duration_of_labor, t.`delivery_type` = delivery_type, t.`baby_discharge` = baby_discharge, t.`mom_discharge` = mom_discharge, t.`birthing_facility_id` = birthing_facility_id, t.`birth_datetime_option` = birth_datetime_option, t.`merge_status` = merge_status, t.`IDNumber` = IDNumber, t.`baby_ehdi_stage` = baby_ehdi_stage, t.`tracking_status` = tracking_status, t.`ht35_UniqueID` = ht35_UniqueID, t.`source_facility` = source_facility, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procBabyDelete$$
CREATE PROCEDURE procBabyDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Baby` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procContactRoleSelect$$
CREATE PROCEDURE procContactRoleSelect(IN merge_status INT, IN for_party_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Contact_Role` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(for_party_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`for_party_id` = for_party_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`contact_id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procContactRoleCreate$$
CREATE PROCEDURE procContactRoleCreate(IN contact_id VARCHAR(50), IN for_party_id CHAR(36), IN contact_role_type VARCHAR(50), IN role_start DATETIME, IN role_end DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Contact_Role` (`contact_id`, `for_party_id`, `contact_role_type`, `role_start`, `role_end`, `change_datetime`, `change_user_id`, `merge_status`, `ht35_pkey`, `batch_id`) VALUES (contact_id, for_party_id, contact_role_type, role_start, role_end, change_datetime, change_user_id, merge_status, ht35_pkey, batch_id);
END$$

DROP PROCEDURE IF EXISTS procContactRoleUpdate$$
CREATE PROCEDURE procContactRoleUpdate(IN contact_id VARCHAR(50), IN for_party_id CHAR(36), IN contact_role_type VARCHAR(50), IN role_start DATETIME, IN role_end DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Contact_Role` t SET t.`contact_id` = contact_id, t.`for_party_id` = for_party_id, t.`contact_role_type` = contact_role_type, t.`role_start` = role_start, t.`role_end` = role_end, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`contact_id` <=> contact_id AND t.`for_party_id` <=> for_party_id AND t.`contact_role_type` <=> contact_role_type;
END$$

DROP PROCEDURE IF EXISTS procContactRoleDelete$$
CREATE PROCEDURE procContactRoleDelete(IN contact_id VARCHAR(50), IN for_party_id CHAR(36), IN contact_role_type VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Contact_Role` t WHERE t.`contact_id` <=> contact_id AND t.`for_party_id` <=> for_party_id AND t.`contact_role_type` <=> contact_role_type AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procEmailSelect$$
CREATE PROCEDURE procEmailSelect(IN merge_status INT, IN party_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `E_mail` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(party_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`party_id` = party_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procEmailCreate$$
CREATE PROCEDURE procEmailCreate(IN id CHAR(36), IN party_id CHAR(36), IN status_code VARCHAR(50), IN purpose VARCHAR(50), IN source VARCHAR(50), IN confidence_level DOUBLE, IN start_date_dy INT, IN start_date_mo INT, IN start_date_yr INT, IN end_date_dy INT, IN end_date_mo INT, IN end_date_yr INT, IN email_address VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `E_mail` (`id`, `party_id`, `status_code`, `purpose`, `source`, `confidence_level`, `start_date_dy`, `start_date_mo`, `start_date_yr`, `end_date_dy`, `end_date_mo`, `end_date_yr`, `email_address`, `change_datetime`, `change_user_id`, `merge_status`, `batch_id`) VALUES (id, party_id, status_code, purpose, source, confidence_level, start_date_dy, start_date_mo, start_date_yr, end_date_dy, end_date_mo, end_date_yr, email_address, change_datetime, change_user_id, merge_status, batch_id);
END$$

DROP PROCEDURE IF EXISTS procEmailUpdate$$
CREATE PROCEDURE procEmailUpdate(IN id CHAR(36), IN party_id CHAR(36), IN status_code VARCHAR(50), IN purpose VARCHAR(50), IN source VARCHAR(50), IN confidence_level DOUBLE, IN start_date_dy INT, IN start_date_mo INT, IN start_date_yr INT, IN end_date_dy INT, IN end_date_mo INT, IN end_date_yr INT, IN email_address VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `E_mail` t SET t.`id` = id, t.`party_id` = party_id, t.`status_code` = status_code, t.`purpose` = purpose, t.`source` = source, t.`confidence_level` = confidence_level, t.`start_date_dy` = start_date_dy, t.`start_date_mo` = start_date_mo, t.`start_date_yr` = start_date_yr, t.`end_date_dy` = end_date_dy, t.`end_date_mo` = end_date_mo, t.`end_date_yr` = end_date_yr, t.`email_address` = email_address, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procEmailDelete$$
CREATE PROCEDURE procEmailDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `E_mail` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procEventSelect$$
CREATE PROCEDURE procEventSelect(IN merge_status INT, IN baby_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Event` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(baby_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`baby_id` = baby_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procEventCreate$$
CREATE PROCEDURE procEventCreate(IN id CHAR(36), IN baby_id CHAR(36), IN facility_id VARCHAR(50), IN medical_person_id VARCHAR(50), IN event_status_code VARCHAR(50), IN stage_code VARCHAR(50), IN nursery_level_code VARCHAR(50), IN event_date DATETIME, IN event_type VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Event` (`id`, `baby_id`, `facility_id`, `medical_person_id`, `event_status_code`, `stage_code`, `nursery_level_code`, `event_date`, `event_type`, `change_datetime`, `change_user_id`, `merge_status`, `batch_id`) VALUES (id, baby_id, facility_id, medical_person_id, event_status_code, stage_code, nursery_level_code, event_date, event_type, change_datetime, change_user_id, merge_status, batch_id);
END$$

DROP PROCEDURE IF EXISTS procEventUpdate$$
CREATE PROCEDURE procEventUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN facility_id VARCHAR(50), IN medical_person_id VARCHAR(50), IN event_status_code VARCHAR(50), IN stage_code VARCHAR(50), IN nursery_level_code VARCHAR(50), IN event_date DATETIME, IN event_type VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Event` t SET t.`id` = id, t.`baby_id` = baby_id, t.`facility_id` = facility_id, t.`medical_person_id` = medical_person_id, t.`event_status_code` = event_status_code, t.`stage_code` = stage_code, t.`nursery_level_code` = nursery_level_code, t.`event_date` = event_date, t.`event_type` = event_type, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procEventDelete$$
CREATE PROCEDURE procEventDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Event` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procFacilitySelect$$
CREATE PROCEDURE procFacilitySelect(IN merge_status INT, IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Facility` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procFacilityCreate$$
CREATE PROCEDURE procFacilityCreate(IN id CHAR(36), IN is_person VARCHAR(50), IN system_use_type VARCHAR(50), IN party_name VARCHAR(50), IN aggregate_site_id CHAR(36), IN alt_id VARCHAR(50), IN visibility INT, IN preferred_locator CHAR(36), IN deleted VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN facility_type VARCHAR(50), IN facility_code VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Facility` (`id`, `is_person`, `system_use_type`, `party_name`, `aggregate_site_id`, `alt_id`, `visibility`, `preferred_locator`, `deleted`, `change_datetime`, `change_user_id`, `merge_status`, `facility_type`, `facility_code`, `batch_id`) VALUES (id, is_person, system_use_type, party_name, aggregate_site_id, alt_id, visibility, preferred_locator, deleted, change_datetime, change_user_id, merge_status, facility_type, facility_code, batch_id);
END$$

DROP PROCEDURE IF EXISTS procFacilityUpdate$$
CREATE PROCEDURE procFacilityUpdate(IN id CHAR(36), IN is_person VARCHAR(50), IN system_use_type VARCHAR(50), IN party_name VARCHAR(50), IN aggregate_site_id CHAR(36), IN alt_id VARCHAR(50), IN visibility INT, IN preferred_locator CHAR(36), IN deleted VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN facility_type VARCHAR(50), IN facility_code VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    UPDATE `Facility` t SET t.`id` = id, t.`is_person` = is_person, t.`system_use_type` = system_use_type, t.`party_name` = party_name, t.`aggregate_site_id` = aggregate_site_id, t.`alt_id` = alt_id, t.`visibility` = visibility, t.`preferred_locator` = preferred_locator, t.`deleted` = deleted, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`facility_type` = facility_type, t.`facility_code` = facility_code, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procFacilityDelete$$
CREATE PROCEDURE procFacilityDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Facility` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procFrequencyMeasurementSelect$$
CREATE PROCEDURE procFrequencyMeasurementSelect(IN merge_status INT, IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Frequency_Measurement` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procFrequencyMeasurementCreate$$
CREATE PROCEDURE procFrequencyMeasurementCreate(IN id CHAR(36), IN test_id CHAR(36), IN frequency INT, IN wave_v INT, IN frequency_type VARCHAR(50), IN percentage_correct INT, IN db_level INT, IN db_level_qualifier VARCHAR(50), IN masked VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Frequency_Measurement` (`id`, `test_id`, `frequency`, `wave_v`, `frequency_type`, `percentage_correct`, `db_level`, `db_level_qualifier`, `masked`, `change_datetime`, `change_user_id`, `merge_status`, `ht35_pkey`, `batch_id`) VALUES (id, test_id, frequency, wave_v, frequency_type, percentage_correct, db_level, db_level_qualifier, masked, change_datetime, change_user_id, merge_status, ht35_pkey, batch_id);
END$$

DROP PROCEDURE IF EXISTS procFrequencyMeasurementUpdate$$
CREATE PROCEDURE procFrequencyMeasurementUpdate(IN id CHAR(36), IN test_id CHAR(36), IN frequency INT, IN wave_v INT, IN frequency_type VARCHAR(50), IN percentage_correct INT, IN db_level INT, IN db_level_qualifier VARCHAR(50), IN masked VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Frequency_Measurement` t SET t.`id` = id, t.`test_id` = test_id, t.`frequency` = frequency, t.`wave_v` = wave_v, t.`frequency_type` = frequency_type, t.`percentage_correct` = percentage_correct, t.`db_level` = db_level, t.`db_level_qualifier` = db_level_qualifier, t.`masked` = masked, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procFrequencyMeasurementDelete$$
CREATE PROCEDURE procFrequencyMeasurementDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Frequency_Measurement` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procHearingDispositionSelect$$
CREATE PROCEDURE procHearingDispositionSelect(IN merge_status INT, IN baby_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Hearing_Disposition` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(baby_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`baby_id` = baby_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procHearingDispositionCreate$$
CREATE PROCEDURE procHearingDispositionCreate(IN id CHAR(36), IN baby_id CHAR(36), IN confirmed VARCHAR(50), IN ear VARCHAR(50), IN confirmed_by_person_id VARCHAR(50), IN disposition_type VARCHAR(50), IN degree_of_loss VARCHAR(50), IN configuration_of_loss VARCHAR(50), IN date_confirmed DATETIME, IN db_level INT, IN db_level_qualifier VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN date_evaluated DATETIME, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Hearing_Disposition` (`id`, `baby_id`, `confirmed`, `ear`, `confirmed_by_person_id`, `disposition_type`, `degree_of_loss`, `configuration_of_loss`, `date_confirmed`, `db_level`, `db_level_qualifier`, `change_datetime`, `change_user_id`, `merge_status`, `date_evaluated`, `ht35_pkey`, `batch_id`) VALUES (id, baby_id, confirmed, ear, confirmed_by_person_id, disposition_type, degree_of_loss, configuration_of_loss, date_confirmed, db_level, db_level_qualifier, change_datetime, change_user_id, merge_status, date_evaluated, ht35_pkey, batch_id);
END$$

DROP PROCEDURE IF EXISTS procHearingDispositionUpdate$$
CREATE PROCEDURE procHearingDispositionUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN confirmed VARCHAR(50), IN ear VARCHAR(50), IN confirmed_by_person_id VARCHAR(50), IN disposition_type VARCHAR(50), IN degree_of_loss VARCHAR(50), IN configuration_of_loss VARCHAR(50), IN date_confirmed DATETIME, IN db_level INT, IN db_level_qualifier VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN date_evaluated DATETIME, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Hearing_Disposition` t SET t.`id` = id, t.`baby_id` = baby_id, t.`confirmed` = confirmed, t.`ear` = ear, t.`confirmed_by_person_id` = confirmed_by_person_id, t.`disposition_type` = disposition_type, t.`degree_of_loss` = degree_of_loss, t.`configuration_of_loss` = configuration_of_loss, t.`date_confirmed` = date_confirmed, t.`db_level` = db_level, t.`db_level_qualifier` = db_level_qualifier, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`date_evaluated` = date_evaluated, t.`ht35_pkey` = ht35_pkey, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procHearingDispositionDelete$$
CREATE PROCEDURE procHearingDispositionDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Hearing_Disposition` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procInsurancePolicySelect$$
CREATE PROCEDURE procInsurancePolicySelect(IN merge_status INT, IN baby_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Insurance_Policy` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(baby_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`baby_id` = baby_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procInsurancePolicyCreate$$
CREATE PROCEDURE procInsurancePolicyCreate(IN id CHAR(36), IN baby_id CHAR(36), IN policy_holder_id CHAR(36), IN insurance_carrier_id VARCHAR(50), IN group_number VARCHAR(50), IN policy_number VARCHAR(50), IN insurance_type VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Insurance_Policy` (`id`, `baby_id`, `policy_holder_id`, `insurance_carrier_id`, `group_number`, `policy_number`, `insurance_type`, `change_datetime`, `change_user_id`, `merge_status`, `ht35_pkey`, `batch_id`) VALUES (id, baby_id, policy_holder_id, insurance_carrier_id, group_number, policy_number, insurance_type, change_datetime, change_user_id, merge_status, ht35_pkey, batch_id);
END$$

DROP PROCEDURE IF EXISTS procInsurancePolicyUpdate$$
CREATE PROCEDURE procInsurancePolicyUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN policy_holder_id CHAR(36), IN insurance_carrier_id VARCHAR(50), IN group_number VARCHAR(50), IN policy_number VARCHAR(50), IN insurance_type VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Insurance_Policy` t SET t.`id` = id, t.`baby_id` = baby_id, t.`policy_holder_id` = policy_holder_id, t.`insurance_carrier_id` = insurance_carrier_id, t.`group_number` = group_number, t.`policy_number` = policy_number, t.`insurance_type` = insurance_type, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procInsurancePolicyDelete$$
CREATE PROCEDURE procInsurancePolicyDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Insurance_Policy` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procLetterCopySelect$$
CREATE PROCEDURE procLetterCopySelect(IN merge_status INT, IN baby_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Letter_Copy` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(baby_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`baby_id` = baby_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procLetterCopyCreate$$
CREATE PROCEDURE procLetterCopyCreate(IN id CHAR(36), IN letter_id VARCHAR(50), IN contact_id VARCHAR(50), IN baby_id CHAR(36), IN language_code VARCHAR(50), IN generated_on DATETIME, IN printed_on DATETIME, IN sent_on DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN archive_file VARCHAR(50), IN merge_status INT, IN ht35_pkey INT, IN facility_id VARCHAR(50), IN inQueue VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Letter_Copy` (`id`, `letter_id`, `contact_id`, `baby_id`, `language_code`, `generated_on`, `printed_on`, `sent_on`, `change_datetime`, `change_user_id`, `archive_file`, `merge_status`, `ht35_pkey`, `facility_id`, `inQueue`, `batch_id`) VALUES (id, letter_id, contact_id, baby_id, language_code, generated_on, printed_on, sent_on, change_datetime, change_user_id, archive_file, merge_status, ht35_pkey, facility_id, inQueue, batch_id);
END$$

DROP PROCEDURE IF EXISTS procLetterCopyUpdate$$
CREATE PROCEDURE procLetterCopyUpdate(IN id CHAR(36), IN letter_id VARCHAR(50), IN contact_id VARCHAR(50), IN baby_id CHAR(36), IN language_code VARCHAR(50), IN generated_on DATETIME, IN printed_on DATETIME, IN sent_on DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN archive_file VARCHAR(50), IN merge_status INT, IN ht35_pkey INT, IN facility_id VARCHAR(50), IN inQueue VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    UPDATE `Letter_Copy` t SET t.`id` = id, t.`letter_id` = letter_id, t.`contact_id` = contact_id, t.`baby_id` = baby_id, t.`language_code` = language_code, t.`generated_on` = generated_on, t.`printed_on` = printed_on, t.`sent_on` = sent_on, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`archive_file` = archive_file, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`facility_id` = facility_id, t.`inQueue` = inQueue, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procLetterCopyDelete$$
CREATE PROCEDURE procLetterCopyDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Letter_Copy` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procPartySelect$$
CREATE PROCEDURE procPartySelect(IN merge_status INT, IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Party` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procPartyCreate$$
CREATE PROCEDURE procPartyCreate(IN id CHAR(36), IN is_person VARCHAR(50), IN system_use_type VARCHAR(50), IN party_name VARCHAR(50), IN aggregate_site_id CHAR(36), IN alt_id VARCHAR(50), IN visibility INT, IN preferred_locator CHAR(36), IN deleted VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Party` (`id`, `is_person`, `system_use_type`, `party_name`, `aggregate_site_id`, `alt_id`, `visibility`, `preferred_locator`, `deleted`, `change_datetime`, `change_user_id`, `merge_status`, `batch_id`) VALUES (id, is_person, system_use_type, party_name, aggregate_site_id, alt_id, visibility, preferred_locator, deleted, change_datetime, change_user_id, merge_status, batch_id);
END$$

DROP PROCEDURE IF EXISTS procPartyUpdate$$
CREATE PROCEDURE procPartyUpdate(IN id CHAR(36), IN is_person VARCHAR(50), IN system_use_type VARCHAR(50), IN party_name VARCHAR(50), IN aggregate_site_id CHAR(36), IN alt_id VARCHAR(50), IN visibility INT, IN preferred_locator CHAR(36), IN deleted VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Party` t SET t.`id` = id, t.`is_person` = is_person, t.`system_use_type` = system_use_type, t.`party_name` = party_name, t.`aggregate_site_id` = aggregate_site_id, t.`alt_id` = alt_id, t.`visibility` = visibility, t.`preferred_locator` = preferred_locator, t.`deleted` = deleted, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procPartyDelete$$
CREATE PROCEDURE procPartyDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Party` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procPersonAssignedMedicalIDSelect$$
CREATE PROCEDURE procPersonAssignedMedicalIDSelect(IN merge_status INT, IN person_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Person_Assigned_Medical_ID_for_Birth_at_Facility` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(person_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`person_id` = person_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`person_id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procPersonAssignedMedicalIDCreate$$
CREATE PROCEDURE procPersonAssignedMedicalIDCreate(IN IDNumber VARCHAR(50), IN person_id CHAR(36), IN birth_id CHAR(36), IN facility_id VARCHAR(50), IN date_assigned DATETIME, IN merge_status INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN baby_name VARCHAR(50), IN baby_dob VARCHAR(50), IN person_name VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Person_Assigned_Medical_ID_for_Birth_at_Facility` (`IDNumber`, `person_id`, `birth_id`, `facility_id`, `date_assigned`, `merge_status`, `change_datetime`, `change_user_id`, `baby_name`, `baby_dob`, `person_name`, `batch_id`) VALUES (IDNumber, person_id, birth_id, facility_id, date_assigned, merge_status, change_datetime, change_user_id, baby_name, baby_dob, person_name, batch_id);
END$$

DROP PROCEDURE IF EXISTS procPersonAssignedMedicalIDUpdate$$
CREATE PROCEDURE procPersonAssignedMedicalIDUpdate(IN IDNumber VARCHAR(50), IN person_id CHAR(36), IN birth_id CHAR(36), IN facility_id VARCHAR(50), IN date_assigned DATETIME, IN merge_status INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN baby_name VARCHAR(50), IN baby_dob VARCHAR(50), IN person_name VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    UPDATE `Person_Assigned_Medical_ID_for_Birth_at_Facility` t SET t.`IDNumber` = IDNumber, t.`person_id` = person_id, t.`birth_id` = birth_id, t.`facility_id` = facility_id, t.`date_assigned` = date_assigned, t.`merge_status` = merge_status, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`baby_name` = baby_name, t.`baby_dob` = baby_dob, t.`person_name` = person_name, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`person_id` <=> person_id AND t.`birth_id` <=> birth_id AND t.`facility_id` <=> facility_id;
END$$

DROP PROCEDURE IF EXISTS procPersonAssignedMedicalIDDelete$$
CREATE PROCEDURE procPersonAssignedMedicalIDDelete(IN person_id CHAR(36), IN birth_id CHAR(36), IN facility_id VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Person_Assigned_Medical_ID_for_Birth_at_Facility` t WHERE t.`person_id` <=> person_id AND t.`birth_id` <=> birth_id AND t.`facility_id` <=> facility_id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procPersonHasEthnicitySelect$$
CREATE PROCEDURE procPersonHasEthnicitySelect(IN merge_status INT, IN person_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Person_Has_Ethnicity` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(person_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`person_id` = person_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`person_id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procPersonHasEthnicityCreate$$
CREATE PROCEDURE procPersonHasEthnicityCreate(IN person_id CHAR(36), IN ethnicity_code VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Person_Has_Ethnicity` (`person_id`, `ethnicity_code`, `change_datetime`, `change_user_id`, `merge_status`, `batch_id`) VALUES (person_id, ethnicity_code, change_datetime, change_user_id, merge_status, batch_id);
END$$

DROP PROCEDURE IF EXISTS procPersonHasEthnicityUpdate$$
CREATE PROCEDURE procPersonHasEthnicityUpdate(IN person_id CHAR(36), IN ethnicity_code VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Person_Has_Ethnicity` t SET t.`person_id` = person_id, t.`ethnicity_code` = ethnicity_code, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`person_id` <=> person_id AND t.`ethnicity_code` <=> ethnicity_code;
END$$

DROP PROCEDURE IF EXISTS procPersonHasEthnicityDelete$$
CREATE PROCEDURE procPersonHasEthnicityDelete(IN person_id CHAR(36), IN ethnicity_code VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Person_Has_Ethnicity` t WHERE t.`person_id` <=> person_id AND t.`ethnicity_code` <=> ethnicity_code AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procPersonHasRaceSelect$$
CREATE PROCEDURE procPersonHasRaceSelect(IN merge_status INT, IN person_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Person_Has_Race` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(person_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`person_id` = person_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`person_id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procPersonHasRaceCreate$$
CREATE PROCEDURE procPersonHasRaceCreate(IN person_id CHAR(36), IN race_code VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Person_Has_Race` (`person_id`, `race_code`, `change_datetime`, `change_user_id`, `merge_status`, `ht35_pkey`, `batch_id`) VALUES (person_id, race_code, change_datetime, change_user_id, merge_status, ht35_pkey, batch_id);
END$$

DROP PROCEDURE IF EXISTS procPersonHasRaceUpdate$$
CREATE PROCEDURE procPersonHasRaceUpdate(IN person_id CHAR(36), IN race_code VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Person_Has_Race` t SET t.`person_id` = person_id, t.`race_code` = race_code, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`person_id` <=> person_id AND t.`race_code` <=> race_code;
END$$

DROP PROCEDURE IF EXISTS procPersonHasRaceDelete$$
CREATE PROCEDURE procPersonHasRaceDelete(IN person_id CHAR(36), IN race_code VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Person_Has_Race` t WHERE t.`person_id` <=> person_id AND t.`race_code` <=> race_code AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procPersonReadsLanguageSelect$$
CREATE PROCEDURE procPersonReadsLanguageSelect(IN merge_status INT, IN person_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Person_Reads_Language` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(person_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`person_id` = person_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`person_id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procPersonReadsLanguageCreate$$
CREATE PROCEDURE procPersonReadsLanguageCreate(IN person_id CHAR(36), IN language_code VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Person_Reads_Language` (`person_id`, `language_code`, `change_datetime`, `change_user_id`, `merge_status`, `batch_id`) VALUES (person_id, language_code, change_datetime, change_user_id, merge_status, batch_id);
END$$

DROP PROCEDURE IF EXISTS procPersonReadsLanguageUpdate$$
CREATE PROCEDURE procPersonReadsLanguageUpdate(IN person_id CHAR(36), IN language_code VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Person_Reads_Language` t SET t.`person_id` = person_id, t.`language_code` = language_code, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`person_id` <=> person_id AND t.`language_code` <=> language_code;
END$$

DROP PROCEDURE IF EXISTS procPersonReadsLanguageDelete$$
CREATE PROCEDURE procPersonReadsLanguageDelete(IN person_id CHAR(36), IN language_code VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Person_Reads_Language` t WHERE t.`person_id` <=> person_id AND t.`language_code` <=> language_code AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procPersonSelect$$
CREATE PROCEDURE procPersonSelect(IN merge_status INT, IN for_party_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Person` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(for_party_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`for_party_id` = for_party_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procPersonCreate$$
CREATE PROCEDURE procPersonCreate(IN id CHAR(36), IN person_type VARCHAR(50), IN deceased_date_dy INT, IN deceased_date_mo INT, IN deceased_date_yr INT, IN deceased VARCHAR(50), IN last_name VARCHAR(50), IN first_name VARCHAR(50), IN middle_names VARCHAR(50), IN national_id VARCHAR(50), IN birthdate_dy INT, IN birthdate_mo INT, IN birthdate_yr INT, IN suffix VARCHAR(50), IN honorific VARCHAR(50), IN preferred_name VARCHAR(50), IN gender VARCHAR(50), IN job_title VARCHAR(50), IN preferred_language_code VARCHAR(50), IN organization VARCHAR(50), IN system_use_type VARCHAR(50), IN party_name VARCHAR(50), IN aggregate_site_id CHAR(36), IN alt_id VARCHAR(50), IN visibility INT, IN preferred_locator CHAR(36), IN deleted VARCHAR(50), IN change_user_id VARCHAR(30), IN change_datetime DATETIME, IN merge_status INT, IN IDNumber VARCHAR(50), IN for_party_id CHAR(36), IN contact_role_type VARCHAR(50), IN role_start DATETIME, IN role_end DATETIME, IN ht35_pkey INT, IN education_level CHAR(36), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Person` (`id`, `person_type`, `deceased_date_dy`, `deceased_date_mo`, `deceased_date_yr`, `deceased`, `last_name`, `first_name`, `middle_names`, `national_id`, `birthdate_dy`, `birthdate_mo`, `birthdate_yr`, `suffix`, `honorific`, `preferred_name`, `gender`, `job_title`, `preferred_language_code`, `organization`, `system_use_type`, `party_name`, `aggregate_site_id`, `alt_id`, `visibility`, `preferred_locator`, `deleted`, `change_user_id`, `change_datetime`, `merge_status`, `IDNumber`, `for_party_id`, `contact_role_type`, `role_start`, `role_end`, `ht35_pkey`, `education_level`, `batch_id`) VALUES (id, person_type, deceased_date_dy, deceased_date_mo, deceased_date_yr, deceased, last_name, first_name, middle_names, national_id, birthdate_dy, birthdate_mo, birthdate_yr, suffix, honorific, preferred_name, gender, job_title, preferred_language_code, organization, system_use_type, party_name, aggregate_site_id, alt_id, visibility, preferred_locator, deleted, change_user_id, change_datetime, merge_status, IDNumber, for_party_id, contact_role_type, role_start, role_end, ht35_pkey, education_level, batch_id);
END$$

DROP PROCEDURE IF EXISTS procPersonUpdate$$
CREATE PROCEDURE procPersonUpdate(IN id CHAR(36), IN person_type VARCHAR(50), IN deceased_date_mo INT, IN deceased_date_yr INT, IN last_name VARCHAR(50), IN first_name VARCHAR(50), IN middle_names VARCHAR(50), IN national_id VARCHAR(50), IN birthdate_dy INT, IN birthdate_mo INT, IN birthdate_yr INT, IN suffix VARCHAR(50), IN honorific VARCHAR(50), IN preferred_name VARCHAR(50), IN gender VARCHAR(50), IN job_title VARCHAR(50), IN preferred_language_code VARCHAR(50), IN organization VARCHAR(50), IN system_use_type VARCHAR(50), IN party_name VARCHAR(50), IN aggregate_site_id CHAR(36), IN alt_id VARCHAR(50), IN visibility INT, IN preferred_locator CHAR(36), IN deleted VARCHAR(50), IN change_user_id VARCHAR(30), IN change_datetime DATETIME, IN merge_status INT, IN IDNumber VARCHAR(50), IN for_party_id CHAR(36), IN contact_role_type VARCHAR(50), IN role_start DATETIME, IN role_end DATETIME, IN ht35_pkey INT, IN education_level CHAR(36), IN batch_id CHAR(36))
BEGIN
    UPDATE `Person` t SET t.`id` = id, t.`person_type` = person_type, t.`deceased_date_mo` = deceased_date_mo, t.`deceased_date_yr` = deceased_date_yr, t.`last_name` = last_name, t.`first_name` = first_name, t.`middle_names` = middle_names, t.`national_id` = national_id, t.`birthdate_dy` = birthdate_dy, t.`birthdate_mo` = birthdate_mo, t.`birthdate_yr` = birthdate_yr, t.`suffix` = suffix, t.`honorific` = honorific, t.`preferred_name` = preferred_name, t.`gender` = gender, t.`job_title` = job_title, t.`preferred_language_code` = preferred_language_code, t.`organization` = organization, t.`system_use_type` = system_use_type, t.`party_name` = party_name, t.`aggregate_site_id` = aggregate_site_id, t.`alt_id` = alt_id, t.`visibility` = visibility, t.`preferred_locator` = preferred_locator, t.`deleted` = deleted, t.`change_user_id` = change_user_id, t.`change_datetime` = change_datetime, t.`merge_status` = merge_status, t.`IDNumber` = IDNumber, t.`for_party_id` = for_party_id, t.`contact_role_type` = contact_role_type, t.`role_start` = role_start, t.`role_end` = role_end, t.`ht35_pkey` = ht35_pkey, t.`education_level` = education_level, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procPersonDelete$$
CREATE PROCEDURE procPersonDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Person` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procPhoneNumberSelect$$
CREATE PROCEDURE procPhoneNumberSelect(IN merge_status INT, IN party_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Phone_Number` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(party_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`party_id` = party_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procPhoneNumberCreate$$
CREATE PROCEDURE procPhoneNumberCreate(IN id CHAR(36), IN party_id CHAR(36), IN status_code VARCHAR(50), IN purpose VARCHAR(50), IN best_time_start INT, IN best_time_end INT, IN source VARCHAR(50), IN confidence_level DOUBLE, IN start_date_dy INT, IN start_date_mo INT, IN start_date_yr INT, IN end_date_dy INT, IN end_date_mo INT, IN end_date_yr INT, IN phone_format_id CHAR(36), IN ph_number VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Phone_Number` (`id`, `party_id`, `status_code`, `purpose`, `best_time_start`, `best_time_end`, `source`, `confidence_level`, `start_date_dy`, `start_date_mo`, `start_date_yr`, `end_date_dy`, `end_date_mo`, `end_date_yr`, `phone_format_id`, `ph_number`, `change_datetime`, `change_user_id`, `merge_status`, `batch_id`) VALUES (id, party_id, status_code, purpose, best_time_start, best_time_end, source, confidence_level, start_date_dy, start_date_mo, start_date_yr, end_date_dy, end_date_mo, end_date_yr, phone_format_id, ph_number, change_datetime, change_user_id, merge_status, batch_id);
END$$

DROP PROCEDURE IF EXISTS procPhoneNumberUpdate$$
CREATE PROCEDURE procPhoneNumberUpdate(IN id CHAR(36), IN party_id CHAR(36), IN status_code VARCHAR(50), IN purpose VARCHAR(50), IN best_time_start INT, IN best_time_end INT, IN source VARCHAR(50), IN confidence_level DOUBLE, IN start_date_dy INT, IN start_date_mo INT, IN start_date_yr INT, IN end_date_dy INT, IN end_date_mo INT, IN end_date_yr INT, IN phone_format_id CHAR(36), IN ph_number VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Phone_Number` t SET t.`id` = id, t.`party_id` = party_id, t.`status_code` = status_code, t.`purpose` = purpose, t.`best_time_start` = best_time_start, t.`best_time_end` = best_time_end, t.`source` = source, t.`confidence_level` = confidence_level, t.`start_date_dy` = start_date_dy, t.`start_date_mo` = start_date_mo, t.`start_date_yr` = start_date_yr, t.`end_date_dy` = end_date_dy, t.`end_date_mo` = end_date_mo, t.`end_date_yr` = end_date_yr, t.`phone_format_id` = phone_format_id, t.`ph_number` = ph_number, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procPhoneNumberDelete$$
CREATE PROCEDURE procPhoneNumberDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Phone_Number` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procPropertySelect$$
CREATE PROCEDURE procPropertySelect(IN merge_status INT, IN obj_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Property` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(obj_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`obj_id` = obj_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procPropertyCreate$$
CREATE PROCEDURE procPropertyCreate(IN id CHAR(36), IN obj_id CHAR(36), IN obj_type VARCHAR(50), IN property_name VARCHAR(50), IN value VARCHAR(50), IN date_created DATETIME, IN change_datetime DATETIME, IN change_nbr INT, IN change_user_id VARCHAR(30), IN merge_status INT, IN obj_property_name_code VARCHAR(50), IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Property` (`id`, `obj_id`, `obj_type`, `property_name`, `value`, `date_created`, `change_datetime`, `change_nbr`, `change_user_id`, `merge_status`, `obj_property_name_code`, `ht35_pkey`, `batch_id`) VALUES (id, obj_id, obj_type, property_name, value, date_created, change_datetime, change_nbr, change_user_id, merge_status, obj_property_name_code, ht35_pkey, batch_id);
END$$

DROP PROCEDURE IF EXISTS procPropertyUpdate$$
CREATE PROCEDURE procPropertyUpdate(IN id CHAR(36), IN obj_id CHAR(36), IN obj_type VARCHAR(50), IN property_name VARCHAR(50), IN value VARCHAR(50), IN date_created DATETIME, IN change_datetime DATETIME, IN change_nbr INT, IN change_user_id VARCHAR(30), IN merge_status INT, IN obj_property_name_code VARCHAR(50), IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Property` t SET t.`id` = id, t.`obj_id` = obj_id, t.`obj_type` = obj_type, t.`property_name` = property_name, t.`value` = value, t.`date_created` = date_created, t.`change_datetime` = change_datetime, t.`change_nbr` = change_nbr, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`obj_property_name_code` = obj_property_name_code, t.`ht35_pkey` = ht35_pkey, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procPropertyDelete$$
CREATE PROCEDURE procPropertyDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Property` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procRecommendedActionSelect$$
CREATE PROCEDURE procRecommendedActionSelect(IN merge_status INT, IN baby_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Recommended_Action` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(baby_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`baby_id` = baby_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procRecommendedActionCreate$$
CREATE PROCEDURE procRecommendedActionCreate(IN id CHAR(36), IN baby_id CHAR(36), IN medical_person_id VARCHAR(50), IN resp_person_id VARCHAR(50), IN date_confirmed DATETIME, IN date_recommended DATETIME, IN type VARCHAR(50), IN action_description VARCHAR(50), IN target_dy INT, IN target_mo INT, IN target_yr INT, IN status VARCHAR(50), IN date_status_changed DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN resp_party_id VARCHAR(50), IN contact_type VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Recommended_Action` (`id`, `baby_id`, `medical_person_id`, `resp_person_id`, `date_confirmed`, `date_recommended`, `type`, `action_description`, `target_dy`, `target_mo`, `target_yr`, `status`, `date_status_changed`, `change_datetime`, `change_user_id`, `merge_status`, `ht35_pkey`, `resp_party_id`, `contact_type`, `batch_id`) VALUES (id, baby_id, medical_person_id, resp_person_id, date_confirmed, date_recommended, type, action_description, target_dy, target_mo, target_yr, status, date_status_changed, change_datetime, change_user_id, merge_status, ht35_pkey, resp_party_id, contact_type, batch_id);
END$$

DROP PROCEDURE IF EXISTS procRecommendedActionUpdate$$
CREATE PROCEDURE procRecommendedActionUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN medical_person_id VARCHAR(50), IN resp_person_id VARCHAR(50), IN date_confirmed DATETIME, IN date_recommended DATETIME, IN type VARCHAR(50), IN action_description VARCHAR(50), IN target_dy INT, IN target_mo INT, IN target_yr INT, IN status VARCHAR(50), IN date_status_changed DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN resp_party_id VARCHAR(50), IN contact_type VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    UPDATE `Recommended_Action` t SET t.`id` = id, t.`baby_id` = baby_id, t.`medical_person_id` = medical_person_id, t.`resp_person_id` = resp_person_id, t.`date_confirmed` = date_confirmed, t.`date_recommended` = date_recommended, t.`type` = type, t.`action_description` = action_description, t.`target_dy` = target_dy, t.`target_mo` = target_mo, t.`target_yr` = target_yr, t.`status` = status, t.`date_status_changed` = date_status_changed, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`resp_party_id` = resp_party_id, t.`contact_type` = contact_type, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procRecommendedActionDelete$$
CREATE PROCEDURE procRecommendedActionDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Recommended_Action` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorResultSelect$$
CREATE PROCEDURE procRiskIndicatorResultSelect(IN merge_status INT, IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Risk_Indicator_Result` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`indicators_id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorResultCreate$$
CREATE PROCEDURE procRiskIndicatorResultCreate(IN indicators_id CHAR(36), IN indicator_id VARCHAR(50), IN source_id VARCHAR(50), IN result VARCHAR(50), IN details VARCHAR(50), IN date_assessed DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Risk_Indicator_Result` (`indicators_id`, `indicator_id`, `source_id`, `result`, `details`, `date_assessed`, `change_datetime`, `change_user_id`, `merge_status`, `batch_id`) VALUES (indicators_id, indicator_id, source_id, result, details, date_assessed, change_datetime, change_user_id, merge_status, batch_id);
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorResultUpdate$$
CREATE PROCEDURE procRiskIndicatorResultUpdate(IN indicators_id CHAR(36), IN indicator_id VARCHAR(50), IN source_id VARCHAR(50), IN result VARCHAR(50), IN details VARCHAR(50), IN date_assessed DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Risk_Indicator_Result` t SET t.`indicators_id` = indicators_id, t.`indicator_id` = indicator_id, t.`source_id` = source_id, t.`result` = result, t.`details` = details, t.`date_assessed` = date_assessed, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`indicators_id` <=> indicators_id AND t.`indicator_id` <=> indicator_id;
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorResultDelete$$
CREATE PROCEDURE procRiskIndicatorResultDelete(IN indicators_id CHAR(36), IN indicator_id VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Risk_Indicator_Result` t WHERE t.`indicators_id` <=> indicators_id AND t.`indicator_id` <=> indicator_id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorsSelect$$
CREATE PROCEDURE procRiskIndicatorsSelect(IN merge_status INT, IN baby_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Risk_Indicators` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(baby_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`baby_id` = baby_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorsCreate$$
CREATE PROCEDURE procRiskIndicatorsCreate(IN id CHAR(36), IN baby_id CHAR(36), IN date_frozen DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Risk_Indicators` (`id`, `baby_id`, `date_frozen`, `change_datetime`, `change_user_id`, `merge_status`, `ht35_pkey`, `batch_id`) VALUES (id, baby_id, date_frozen, change_datetime, change_user_id, merge_status, ht35_pkey, batch_id);
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorsUpdate$$
CREATE PROCEDURE procRiskIndicatorsUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN date_frozen DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Risk_Indicators` t SET t.`id` = id, t.`baby_id` = baby_id, t.`date_frozen` = date_frozen, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procRiskIndicatorsDelete$$
CREATE PROCEDURE procRiskIndicatorsDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Risk_Indicators` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procStateHistoryRecordSelect$$
CREATE PROCEDURE procStateHistoryRecordSelect(IN merge_status INT, IN baby_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `State_History_Record` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(baby_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`baby_id` = baby_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procStateHistoryRecordCreate$$
CREATE PROCEDURE procStateHistoryRecordCreate(IN id CHAR(36), IN baby_id CHAR(36), IN transition_code VARCHAR(50), IN entered_datetime DATETIME, IN exited_datetime DATETIME, IN reason VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `State_History_Record` (`id`, `baby_id`, `transition_code`, `entered_datetime`, `exited_datetime`, `reason`, `change_datetime`, `change_user_id`, `merge_status`, `ht35_pkey`, `batch_id`) VALUES (id, baby_id, transition_code, entered_datetime, exited_datetime, reason, change_datetime, change_user_id, merge_status, ht35_pkey, batch_id);
END$$

DROP PROCEDURE IF EXISTS procStateHistoryRecordUpdate$$
CREATE PROCEDURE procStateHistoryRecordUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN transition_code VARCHAR(50), IN entered_datetime DATETIME, IN exited_datetime DATETIME, IN reason VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `State_History_Record` t SET t.`id` = id, t.`baby_id` = baby_id, t.`transition_code` = transition_code, t.`entered_datetime` = entered_datetime, t.`exited_datetime` = exited_datetime, t.`reason` = reason, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procStateHistoryRecordDelete$$
CREATE PROCEDURE procStateHistoryRecordDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `State_History_Record` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procTestSelect$$
CREATE PROCEDURE procTestSelect(IN merge_status INT, IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Test` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`ID` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procTestCreate$$
CREATE PROCEDURE procTestCreate(IN ID CHAR(36), IN event_id CHAR(36), IN test_type VARCHAR(50), IN screener_id VARCHAR(50), IN ear VARCHAR(50), IN result VARCHAR(50), IN test_invalid VARCHAR(50), IN reason_for_invalid VARCHAR(50), IN click_vs_tone VARCHAR(50), IN wave_v INT, IN conduction VARCHAR(50), IN tymp_probe_frequency INT, IN click_db_level INT, IN click_db_level_qualifier VARCHAR(50), IN equip_test_id VARCHAR(50), IN merge_source_id INT, IN test_date DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN scale VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Test` (`ID`, `event_id`, `test_type`, `screener_id`, `ear`, `result`, `test_invalid`, `reason_for_invalid`, `click_vs_tone`, `wave_v`, `conduction`, `tymp_probe_frequency`, `click_db_level`, `click_db_level_qualifier`, `equip_test_id`, `merge_source_id`, `test_date`, `change_datetime`, `change_user_id`, `merge_status`, `ht35_pkey`, `scale`, `batch_id`) VALUES (ID, event_id, test_type, screener_id, ear, result, test_invalid, reason_for_invalid, click_vs_tone, wave_v, conduction, tymp_probe_frequency, click_db_level, click_db_level_qualifier, equip_test_id, merge_source_id, test_date, change_datetime, change_user_id, merge_status, ht35_pkey, scale, batch_id);
END$$

DROP PROCEDURE IF EXISTS procTestUpdate$$
CREATE PROCEDURE procTestUpdate(IN ID CHAR(36), IN event_id CHAR(36), IN test_type VARCHAR(50), IN screener_id VARCHAR(50), IN ear VARCHAR(50), IN result VARCHAR(50), IN test_invalid VARCHAR(50), IN reason_for_invalid VARCHAR(50), IN click_vs_tone VARCHAR(50), IN wave_v INT, IN conduction VARCHAR(50), IN tymp_probe_frequency INT, IN click_db_level INT, IN click_db_level_qualifier VARCHAR(50), IN equip_test_id VARCHAR(50), IN merge_source_id INT, IN test_date DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN scale VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    UPDATE `Test` t SET t.`ID` = ID, t.`event_id` = event_id, t.`test_type` = test_type, t.`screener_id` = screener_id, t.`ear` = ear, t.`result` = result, t.`test_invalid` = test_invalid, t.`reason_for_invalid` = reason_for_invalid, t.`click_vs_tone` = click_vs_tone, t.`wave_v` = wave_v, t.`conduction` = conduction, t.`tymp_probe_frequency` = tymp_probe_frequency, t.`click_db_level` = click_db_level, t.`click_db_level_qualifier` = click_db_level_qualifier, t.`equip_test_id` = equip_test_id, t.`merge_source_id` = merge_source_id, t.`test_date` = test_date, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`scale` = scale, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`ID` <=> ID;
END$$

DROP PROCEDURE IF EXISTS procTestDelete$$
CREATE PROCEDURE procTestDelete(IN ID CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Test` t WHERE t.`ID` <=> ID AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procTransferSelect$$
CREATE PROCEDURE procTransferSelect(IN merge_status INT, IN baby_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Transfer` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(baby_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`baby_id` = baby_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procTransferCreate$$
CREATE PROCEDURE procTransferCreate(IN id CHAR(36), IN baby_id CHAR(36), IN from_facility VARCHAR(50), IN to_facility VARCHAR(50), IN transfered_date DATETIME, IN reason VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN centralized_db_transfer VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Transfer` (`id`, `baby_id`, `from_facility`, `to_facility`, `transfered_date`, `reason`, `change_datetime`, `change_user_id`, `merge_status`, `ht35_pkey`, `centralized_db_transfer`, `batch_id`) VALUES (id, baby_id, from_facility, to_facility, transfered_date, reason, change_datetime, change_user_id, merge_status, ht35_pkey, centralized_db_transfer, batch_id);
END$$

DROP PROCEDURE IF EXISTS procTransferUpdate$$
CREATE PROCEDURE procTransferUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN from_facility VARCHAR(50), IN to_facility VARCHAR(50), IN transfered_date DATETIME, IN reason VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN centralized_db_transfer VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    UPDATE `Transfer` t SET t.`id` = id, t.`baby_id` = baby_id, t.`from_facility` = from_facility, t.`to_facility` = to_facility, t.`transfered_date` = transfered_date, t.`reason` = reason, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`centralized_db_transfer` = centralized_db_transfer, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procTransferDelete$$
CREATE PROCEDURE procTransferDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Transfer` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procContactRoleTypeSelect$$
CREATE PROCEDURE procContactRoleTypeSelect(IN merge_status INT, IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Contact_Role_Type` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`code` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procContactRoleTypeCreate$$
CREATE PROCEDURE procContactRoleTypeCreate(IN code CHAR(36), IN alt_code VARCHAR(50), IN description VARCHAR(50), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN merge_status INT, IN relation_used_for INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Contact_Role_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `merge_status`, `relation_used_for`, `change_datetime`, `change_user_id`, `batch_id`) VALUES (code, alt_code, description, date_obsoleted, visibility, list_order, merge_status, relation_used_for, change_datetime, change_user_id, batch_id);
END$$

DROP PROCEDURE IF EXISTS procContactRoleTypeUpdate$$
CREATE PROCEDURE procContactRoleTypeUpdate(IN code CHAR(36), IN alt_code VARCHAR(50), IN description VARCHAR(50), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN merge_status INT, IN relation_used_for INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN batch_id CHAR(36))
BEGIN
    UPDATE `Contact_Role_Type` t SET t.`code` = code, t.`alt_code` = alt_code, t.`description` = description, t.`date_obsoleted` = date_obsoleted, t.`visibility` = visibility, t.`list_order` = list_order, t.`merge_status` = merge_status, t.`relation_used_for` = relation_used_for, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`code` <=> code;
END$$

DROP PROCEDURE IF EXISTS procContactRoleTypeDelete$$
CREATE PROCEDURE procContactRoleTypeDelete(IN code CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Contact_Role_Type` t WHERE t.`code` <=> code AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procInsuranceTypeSelect$$
CREATE PROCEDURE procInsuranceTypeSelect(IN merge_status INT, IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Insurance_Type` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`code` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procInsuranceTypeCreate$$
CREATE PROCEDURE procInsuranceTypeCreate(IN code CHAR(36), IN alt_code VARCHAR(50), IN description VARCHAR(50), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN merge_status INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Insurance_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `merge_status`, `change_datetime`, `change_user_id`, `batch_id`) VALUES (code, alt_code, description, date_obsoleted, visibility, list_order, merge_status, change_datetime, change_user_id, batch_id);
END$$

DROP PROCEDURE IF EXISTS procInsuranceTypeUpdate$$
CREATE PROCEDURE procInsuranceTypeUpdate(IN code CHAR(36), IN alt_code VARCHAR(50), IN description VARCHAR(50), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN merge_status INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN batch_id CHAR(36))
BEGIN
    UPDATE `Insurance_Type` t SET t.`code` = code, t.`alt_code` = alt_code, t.`description` = description, t.`date_obsoleted` = date_obsoleted, t.`visibility` = visibility, t.`list_order` = list_order, t.`merge_status` = merge_status, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`code` <=> code;
END$$

DROP PROCEDURE IF EXISTS procInsuranceTypeDelete$$
CREATE PROCEDURE procInsuranceTypeDelete(IN code CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Insurance_Type` t WHERE t.`code` <=> code AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procNurseryLevelSelect$$
CREATE PROCEDURE procNurseryLevelSelect(IN merge_status INT, IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Nursery_Level` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`code` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procNurseryLevelCreate$$
CREATE PROCEDURE procNurseryLevelCreate(IN code CHAR(36), IN alt_code VARCHAR(50), IN description VARCHAR(50), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN merge_status INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Nursery_Level` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `merge_status`, `change_datetime`, `change_user_id`, `batch_id`) VALUES (code, alt_code, description, date_obsoleted, visibility, list_order, merge_status, change_datetime, change_user_id, batch_id);
END$$

DROP PROCEDURE IF EXISTS procNurseryLevelUpdate$$
CREATE PROCEDURE procNurseryLevelUpdate(IN code CHAR(36), IN alt_code VARCHAR(50), IN description VARCHAR(50), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN merge_status INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN batch_id CHAR(36))
BEGIN
    UPDATE `Nursery_Level` t SET t.`code` = code, t.`alt_code` = alt_code, t.`description` = description, t.`date_obsoleted` = date_obsoleted, t.`visibility` = visibility, t.`list_order` = list_order, t.`merge_status` = merge_status, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`code` <=> code;
END$$

DROP PROCEDURE IF EXISTS procNurseryLevelDelete$$
CREATE PROCEDURE procNurseryLevelDelete(IN code CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Nursery_Level` t WHERE t.`code` <=> code AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procObjectPropertyNameSelect$$
CREATE PROCEDURE procObjectPropertyNameSelect(IN merge_status INT, IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Object_Property_Name` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`code` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procObjectPropertyNameCreate$$
CREATE PROCEDURE procObjectPropertyNameCreate(IN code CHAR(36), IN obj_type_code VARCHAR(50), IN alt_code VARCHAR(50), IN description VARCHAR(50), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN merge_status INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN possible_values VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Object_Property_Name` (`code`, `obj_type_code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `merge_status`, `change_datetime`, `change_user_id`, `possible_values`, `batch_id`) VALUES (code, obj_type_code, alt_code, description, date_obsoleted, visibility, list_order, merge_status, change_datetime, change_user_id, possible_values, batch_id);
END$$

DROP PROCEDURE IF EXISTS procObjectPropertyNameUpdate$$
CREATE PROCEDURE procObjectPropertyNameUpdate(IN code CHAR(36), IN obj_type_code VARCHAR(50), IN alt_code VARCHAR(50), IN description VARCHAR(50), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN merge_status INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN possible_values VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    UPDATE `Object_Property_Name` t SET t.`code` = code, t.`obj_type_code` = obj_type_code, t.`alt_code` = alt_code, t.`description` = description, t.`date_obsoleted` = date_obsoleted, t.`visibility` = visibility, t.`list_order` = list_order, t.`merge_status` = merge_status, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`possible_values` = possible_values, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`code` <=> code;
END$$

DROP PROCEDURE IF EXISTS procObjectPropertyNameDelete$$
CREATE PROCEDURE procObjectPropertyNameDelete(IN code CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Object_Property_Name` t WHERE t.`code` <=> code AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procRaceSelect$$
CREATE PROCEDURE procRaceSelect(IN merge_status INT, IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Race` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`code` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procRaceCreate$$
CREATE PROCEDURE procRaceCreate(IN code CHAR(36), IN alt_code VARCHAR(50), IN description VARCHAR(50), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN merge_status INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Race` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `merge_status`, `change_datetime`, `change_user_id`, `batch_id`) VALUES (code, alt_code, description, date_obsoleted, visibility, list_order, merge_status, change_datetime, change_user_id, batch_id);
END$$

DROP PROCEDURE IF EXISTS procRaceUpdate$$
CREATE PROCEDURE procRaceUpdate(IN code CHAR(36), IN alt_code VARCHAR(50), IN description VARCHAR(50), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN merge_status INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN batch_id CHAR(36))
BEGIN
    UPDATE `Race` t SET t.`code` = code, t.`alt_code` = alt_code, t.`description` = description, t.`date_obsoleted` = date_obsoleted, t.`visibility` = visibility, t.`list_order` = list_order, t.`merge_status` = merge_status, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`code` <=> code;
END$$

DROP PROCEDURE IF EXISTS procRaceDelete$$
CREATE PROCEDURE procRaceDelete(IN code CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Race` t WHERE t.`code` <=> code AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procWorldLanguageSelect$$
CREATE PROCEDURE procWorldLanguageSelect(IN merge_status INT, IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `World_Language` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`code` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procWorldLanguageCreate$$
CREATE PROCEDURE procWorldLanguageCreate(IN code CHAR(36), IN alt_code VARCHAR(50), IN description VARCHAR(50), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN merge_status INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `World_Language` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `merge_status`, `change_datetime`, `change_user_id`, `batch_id`) VALUES (code, alt_code, description, date_obsoleted, visibility, list_order, merge_status, change_datetime, change_user_id, batch_id);
END$$

DROP PROCEDURE IF EXISTS procWorldLanguageUpdate$$
CREATE PROCEDURE procWorldLanguageUpdate(IN code CHAR(36), IN alt_code VARCHAR(50), IN description VARCHAR(50), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN merge_status INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN batch_id CHAR(36))
BEGIN
    UPDATE `World_Language` t SET t.`code` = code, t.`alt_code` = alt_code, t.`description` = description, t.`date_obsoleted` = date_obsoleted, t.`visibility` = visibility, t.`list_order` = list_order, t.`merge_status` = merge_status, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`code` <=> code;
END$$

DROP PROCEDURE IF EXISTS procWorldLanguageDelete$$
CREATE PROCEDURE procWorldLanguageDelete(IN code CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `World_Language` t WHERE t.`code` <=> code AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procSystemPersonSelect$$
CREATE PROCEDURE procSystemPersonSelect(IN merge_status INT, IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `System_Person` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procSystemPersonCreate$$
CREATE PROCEDURE procSystemPersonCreate(IN id CHAR(36), IN person_type VARCHAR(50), IN deceased_date_mo INT, IN deceased_date_yr INT, IN deceased VARCHAR(50), IN last_name VARCHAR(50), IN first_name VARCHAR(50), IN middle_names VARCHAR(50), IN national_id VARCHAR(50), IN birthdate_dy INT, IN birthdate_mo INT, IN birthdate_yr INT, IN suffix VARCHAR(50), IN honorific VARCHAR(50), IN preferred_name VARCHAR(50), IN gender VARCHAR(50), IN job_title VARCHAR(50), IN preferred_language_code VARCHAR(50), IN organization VARCHAR(50), IN system_use_type VARCHAR(50), IN party_name VARCHAR(50), IN aggregate_site_id CHAR(36), IN alt_id VARCHAR(50), IN visibility INT, IN preferred_locator CHAR(36), IN deleted VARCHAR(50), IN change_user_id VARCHAR(30), IN change_datetime DATETIME, IN merge_status INT, IN IDNumber VARCHAR(50), IN education_level CHAR(36), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `System_Person` (`id`, `person_type`, `deceased_date_mo`, `deceased_date_yr`, `deceased`, `last_name`, `first_name`, `middle_names`, `national_id`, `birthdate_dy`, `birthdate_mo`, `birthdate_yr`, `suffix`, `honorific`, `preferred_name`, `gender`, `job_title`, `preferred_language_code`, `organization`, `system_use_type`, `party_name`, `aggregate_site_id`, `alt_id`, `visibility`, `preferred_locator`, `deleted`, `change_user_id`, `change_datetime`, `merge_status`, `IDNumber`, `education_level`, `batch_id`) VALUES (id, person_type, deceased_date_mo, deceased_date_yr, deceased, last_name, first_name, middle_names, national_id, birthdate_dy, birthdate_mo, birthdate_yr, suffix, honorific, preferred_name, gender, job_title, preferred_language_code, organization, system_use_type, party_name, aggregate_site_id, alt_id, visibility, preferred_locator, deleted, change_user_id, change_datetime, merge_status, IDNumber, education_level, batch_id);
END$$

DROP PROCEDURE IF EXISTS procSystemPersonUpdate$$
CREATE PROCEDURE procSystemPersonUpdate(IN id CHAR(36), IN person_type VARCHAR(50), IN deceased_date_mo INT, IN deceased_date_yr INT, IN deceased VARCHAR(50), IN last_name VARCHAR(50), IN first_name VARCHAR(50), IN middle_names VARCHAR(50), IN national_id VARCHAR(50), IN birthdate_dy INT, IN birthdate_mo INT, IN birthdate_yr INT, IN suffix VARCHAR(50), IN honorific VARCHAR(50), IN preferred_name VARCHAR(50), IN gender VARCHAR(50), IN job_title VARCHAR(50), IN preferred_language_code VARCHAR(50), IN organization VARCHAR(50), IN system_use_type VARCHAR(50), IN party_name VARCHAR(50), IN aggregate_site_id CHAR(36), IN alt_id VARCHAR(50), IN visibility INT, IN preferred_locator CHAR(36), IN deleted VARCHAR(50), IN change_user_id VARCHAR(30), IN change_datetime DATETIME, IN merge_status INT, IN IDNumber VARCHAR(50), IN education_level CHAR(36), IN batch_id CHAR(36))
BEGIN
    UPDATE `System_Person` t SET t.`id` = id, t.`person_type` = person_type, t.`deceased_date_mo` = deceased_date_mo, t.`deceased_date_yr` = deceased_date_yr, t.`deceased` = deceased, t.`last_name` = last_name, t.`first_name` = first_name, t.`middle_names` = middle_names, t.`national_id` = national_id, t.`birthdate_dy` = birthdate_dy, t.`birthdate_mo` = birthdate_mo, t.`birthdate_yr` = birthdate_yr, t.`suffix` = suffix, t.`honorific` = honorific, t.`preferred_name` = preferred_name, t.`gender` = gender, t.`job_title` = job_title, t.`preferred_language_code` = preferred_language_code, t.`organization` = organization, t.`system_use_type` = system_use_type, t.`party_name` = party_name, t.`aggregate_site_id` = aggregate_site_id, t.`alt_id` = alt_id, t.`visibility` = visibility, t.`preferred_locator` = preferred_locator, t.`deleted` = deleted, t.`change_user_id` = change_user_id, t.`change_datetime` = change_datetime, t.`merge_status` = merge_status, t.`IDNumber` = IDNumber, t.`education_level` = education_level, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procSystemPersonDelete$$
CREATE PROCEDURE procSystemPersonDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `System_Person` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procTrackingStatusHistoryRecordSelect$$
CREATE PROCEDURE procTrackingStatusHistoryRecordSelect(IN merge_status INT, IN baby_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Tracking_Status_History_Record` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(baby_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`baby_id` = baby_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procTrackingStatusHistoryRecordCreate$$
CREATE PROCEDURE procTrackingStatusHistoryRecordCreate(IN id CHAR(36), IN baby_id CHAR(36), IN entered_datetime DATETIME, IN exited_datetime DATETIME, IN reason VARCHAR(50), IN from_tstatus VARCHAR(50), IN to_tstatus VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN during_state VARCHAR(50), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Tracking_Status_History_Record` (`id`, `baby_id`, `entered_datetime`, `exited_datetime`, `reason`, `from_tstatus`, `to_tstatus`, `change_datetime`, `change_user_id`, `during_state`, `merge_status`, `ht35_pkey`, `batch_id`) VALUES (id, baby_id, entered_datetime, exited_datetime, reason, from_tstatus, to_tstatus, change_datetime, change_user_id, during_state, merge_status, ht35_pkey, batch_id);
END$$

DROP PROCEDURE IF EXISTS procTrackingStatusHistoryRecordUpdate$$
CREATE PROCEDURE procTrackingStatusHistoryRecordUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN entered_datetime DATETIME, IN exited_datetime DATETIME, IN reason VARCHAR(50), IN from_tstatus VARCHAR(50), IN to_tstatus VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN during_state VARCHAR(50), IN merge_status INT, IN ht35_pkey INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Tracking_Status_History_Record` t SET t.`id` = id, t.`baby_id` = baby_id, t.`entered_datetime` = entered_datetime, t.`exited_datetime` = exited_datetime, t.`reason` = reason, t.`from_tstatus` = from_tstatus, t.`to_tstatus` = to_tstatus, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`during_state` = during_state, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procTrackingStatusHistoryRecordDelete$$
CREATE PROCEDURE procTrackingStatusHistoryRecordDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Tracking_Status_History_Record` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procMostConclusiveResultSelect$$
CREATE PROCEDURE procMostConclusiveResultSelect(IN merge_status INT, IN baby_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Most_Conclusive_Result` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(baby_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`baby_id` = baby_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procMostConclusiveResultCreate$$
CREATE PROCEDURE procMostConclusiveResultCreate(IN id CHAR(36), IN baby_id CHAR(36), IN for_stage_code VARCHAR(50), IN is_computed VARCHAR(50), IN test_id CHAR(36), IN for_ear VARCHAR(50), IN date_determined_on DATETIME, IN used_method_id VARCHAR(50), IN date_obsoleted DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Most_Conclusive_Result` (`id`, `baby_id`, `for_stage_code`, `is_computed`, `test_id`, `for_ear`, `date_determined_on`, `used_method_id`, `date_obsoleted`, `change_datetime`, `change_user_id`, `merge_status`, `batch_id`) VALUES (id, baby_id, for_stage_code, is_computed, test_id, for_ear, date_determined_on, used_method_id, date_obsoleted, change_datetime, change_user_id, merge_status, batch_id);
END$$

DROP PROCEDURE IF EXISTS procMostConclusiveResultUpdate$$
CREATE PROCEDURE procMostConclusiveResultUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN for_stage_code VARCHAR(50), IN is_computed VARCHAR(50), IN test_id CHAR(36), IN for_ear VARCHAR(50), IN date_determined_on DATETIME, IN used_method_id VARCHAR(50), IN date_obsoleted DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN batch_id CHAR(36))
BEGIN
    UPDATE `Most_Conclusive_Result` t SET t.`id` = id, t.`baby_id` = baby_id, t.`for_stage_code` = for_stage_code, t.`is_computed` = is_computed, t.`test_id` = test_id, t.`for_ear` = for_ear, t.`date_determined_on` = date_determined_on, t.`used_method_id` = used_method_id, t.`date_obsoleted` = date_obsoleted, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DROP PROCEDURE IF EXISTS procMostConclusiveResultDelete$$
CREATE PROCEDURE procMostConclusiveResultDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Most_Conclusive_Result` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procChangelogSelect$$
CREATE PROCEDURE procChangelogSelect(IN merge_status INT, IN party_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Change_log` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(party_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`party_id` = party_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procChangelogCreate$$
CREATE PROCEDURE procChangelogCreate(IN id CHAR(36), IN party_id CHAR(36), IN change_field VARCHAR(50), IN original_value VARCHAR(50), IN new_value VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN orig_change_datetime DATETIME, IN merge_status INT, IN merge_view_id INT, IN orig_change_user VARCHAR(50), IN test_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Change_log` (`id`, `party_id`, `change_field`, `original_value`, `new_value`, `change_datetime`, `change_user_id`, `orig_change_datetime`, `merge_status`, `merge_view_id`, `orig_change_user`, `test_id`, `batch_id`) VALUES (id, party_id, change_field, original_value, new_value, change_datetime, change_user_id, orig_change_datetime, merge_status, merge_view_id, orig_change_user, test_id, batch_id);
END$$

DROP PROCEDURE IF EXISTS procChangelogUpdate$$
CREATE PROCEDURE procChangelogUpdate(IN id CHAR(36), IN party_id CHAR(36), IN change_field VARCHAR(50), IN original_value VARCHAR(50), IN new_value VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN orig_change_datetime DATETIME, IN merge_status INT, IN merge_view_id INT, IN orig_change_user VARCHAR(50), IN test_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    UPDATE `Change_log` t SET t.`id` = id, t.`party_id` = party_id, t.`change_field` = change_field, t.`new_value` = new_value, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`orig_change_datetime` = orig_change_datetime, t.`merge_status` = merge_status, t.`merge_view_id` = merge_view_id, t.`orig_change_user` = orig_change_user, t.`test_id` = test_id, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`original_value` <=> original_value;
END$$

DROP PROCEDURE IF EXISTS procChangelogDelete$$
CREATE PROCEDURE procChangelogDelete(IN id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Change_log` t WHERE t.`id` <=> id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procPartyKnownToFacilitySelect$$
CREATE PROCEDURE procPartyKnownToFacilitySelect(IN merge_status INT, IN party_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Party_Known_To_Facility` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(party_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`party_id` = party_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`party_id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procPartyKnownToFacilityDelete$$
CREATE PROCEDURE procPartyKnownToFacilityDelete(IN party_id CHAR(36), IN facility_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    DELETE t FROM `Party_Known_To_Facility` t WHERE t.`party_id` <=> party_id AND t.`facility_id` <=> facility_id AND t.`batch_id` <=> COALESCE(batch_id, t.`batch_id`);
END$$

DROP PROCEDURE IF EXISTS procEnrollmentSelect$$
CREATE PROCEDURE procEnrollmentSelect(IN merge_status INT, IN baby_id CHAR(36), IN object_id CHAR(36), IN batch_id CHAR(36))
BEGIN
    SELECT t.* FROM `Enrollment` t WHERE (merge_status IS NULL OR t.`merge_status` = merge_status) AND (COALESCE(baby_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`baby_id` = baby_id) AND (COALESCE(object_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`id` = object_id) AND (COALESCE(batch_id, '00000000-0000-0000-0000-000000000000') = '00000000-0000-0000-0000-000000000000' OR t.`batch_id` = batch_id);
END$$

DROP PROCEDURE IF EXISTS procEnrollmentCreate$$
CREATE PROCEDURE procEnrollmentCreate(IN id CHAR(36), IN baby_id CHAR(36), IN with_party_id VARCHAR(50), IN date_enrolled DATETIME, IN service VARCHAR(50), IN activities VARCHAR(50), IN status VARCHAR(50), IN status_date DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN private_fund VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    INSERT INTO `Enrollment` (`id`, `baby_id`, `with_party_id`, `date_enrolled`, `service`, `activities`, `status`, `status_date`, `change_datetime`, `change_user_id`, `merge_status`, `ht35_pkey`, `private_fund`, `batch_id`) VALUES (id, baby_id, with_party_id, date_enrolled, service, activities, status, status_date, change_datetime, change_user_id, merge_status, ht35_pkey, private_fund, batch_id);
END$$

DROP PROCEDURE IF EXISTS procEnrollmentUpdate$$
CREATE PROCEDURE procEnrollmentUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN with_party_id VARCHAR(50), IN date_enrolled DATETIME, IN service VARCHAR(50), IN activities VARCHAR(50), IN status VARCHAR(50), IN status_date DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN merge_status INT, IN ht35_pkey INT, IN private_fund VARCHAR(50), IN batch_id CHAR(36))
BEGIN
    UPDATE `Enrollment` t SET t.`id` = id, t.`baby_id` = baby_id, t.`with_party_id` = with_party_id, t.`date_enrolled` = date_enrolled, t.`service` = service, t.`activities` = activities, t.`status` = status, t.`status_date` = status_date, t.`change_datetime` = change_datetime, t.`change_user_id` = change_user_id, t.`merge_status` = merge_status, t.`ht35_pkey` = ht35_pkey, t.`private_fund` = private_fund, t.`batch_id` = COALESCE(batch_id, t.batch_id) WHERE t.`id` <=> id;
END$$

DELIMITER ;
