-- Tables of the HT4Merge database, for MariaDB (the SQL Server stand-in hands statements to it).
-- Columns are named and typed as the typed DataSets, procedure parameters and literal SQL of the
-- program read and write them. GUIDs are CHAR(36), split dates *_dy/_mo/_yr.

-- Staging copies the importer fills (as dsHT4Merge shows: merge_status, batch_id, raw code text),
-- the merge views and their SQL, match candidates and the error log.

CREATE TABLE `Address` (
    `id` CHAR(36) NULL,
    `party_id` CHAR(36) NULL,
    `status_code` VARCHAR(10) NULL,
    `purpose` VARCHAR(20) NULL,
    `source` VARCHAR(64) NULL,
    `confidence_level` DOUBLE NULL,
    `start_date_dy` TINYINT UNSIGNED NULL,
    `start_date_mo` TINYINT UNSIGNED NULL,
    `start_date_yr` SMALLINT NULL,
    `end_date_dy` TINYINT UNSIGNED NULL,
    `end_date_mo` TINYINT UNSIGNED NULL,
    `end_date_yr` SMALLINT NULL,
    `address_type` VARCHAR(10) NULL,
    `address_use` VARCHAR(10) NULL,
    `line_1` VARCHAR(64) NULL,
    `line_2` VARCHAR(64) NULL,
    `line_3` VARCHAR(64) NULL,
    `city_state_zip_equiv` VARCHAR(64) NULL,
    `city` VARCHAR(32) NULL,
    `county` VARCHAR(100) NULL,
    `state` VARCHAR(10) NULL,
    `zip` VARCHAR(10) NULL,
    `country` VARCHAR(64) NULL,
    `PO_Box` VARCHAR(32) NULL,
    `zip4` VARCHAR(10) NULL,
    `carrier_route_code` VARCHAR(10) NULL,
    `postal_country_code` VARCHAR(10) NULL,
    `postal_state_code` VARCHAR(10) NULL,
    `delivery_point` VARCHAR(10) NULL,
    `longitude` DOUBLE NULL,
    `latitude` DOUBLE NULL,
    `CASS_certified` VARCHAR(10) NULL,
    `CASS_certified_on` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Alias` (
    `id` CHAR(36) NULL,
    `person_id` CHAR(36) NULL,
    `last_name` VARCHAR(50) NULL,
    `first_name` VARCHAR(50) NULL,
    `middle_names` VARCHAR(50) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Amplification` (
    `id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `ear` VARCHAR(10) NULL,
    `type` VARCHAR(255) NULL,
    `style` VARCHAR(255) NULL,
    `date_fitted` DATETIME NULL,
    `discontinued_date` DATETIME NULL,
    `manufacturer` VARCHAR(64) NULL,
    `model_number` VARCHAR(40) NULL,
    `serial_number` VARCHAR(40) NULL,
    `warranty_date` DATETIME NULL,
    `date_of_purchase` DATETIME NULL,
    `fitter_id` VARCHAR(255) NULL,
    `processing_type` VARCHAR(255) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Audiogram` (
    `ID` CHAR(36) NULL,
    `title` VARCHAR(64) NULL,
    `date_created` DATETIME NULL,
    `Event_id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `facility_id` VARCHAR(255) NULL,
    `medical_person_id` VARCHAR(255) NULL,
    `event_status_code` VARCHAR(255) NULL,
    `stage_code` VARCHAR(255) NULL,
    `nursery_level_code` VARCHAR(255) NULL,
    `event_date` DATETIME NULL,
    `event_type` VARCHAR(10) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Baby` (
    `id` CHAR(36) NULL,
    `nursery_level_code` VARCHAR(255) NULL,
    `total_days_in_any_nicu` TINYINT UNSIGNED NULL,
    `current_location` VARCHAR(64) NULL,
    `parent_screening_consent` VARCHAR(10) NULL,
    `parent_data_sharing_consent` VARCHAR(10) NULL,
    `consent_given_verbally` VARCHAR(255) NULL,
    `last_coalesce_date` DATETIME NULL,
    `baby_state` VARCHAR(255) NULL,
    `responsible_facility` VARCHAR(255) NULL,
    `data_entry_complete` VARCHAR(255) NULL,
    `protocol_used` VARCHAR(255) NULL,
    `person_type` VARCHAR(10) NULL,
    `deceased_date_dy` TINYINT UNSIGNED NULL,
    `deceased_date_mo` TINYINT UNSIGNED NULL,
    `deceased_date_yr` SMALLINT NULL,
    `deceased` VARCHAR(10) NULL,
    `last_name` VARCHAR(50) NULL,
    `first_name` VARCHAR(50) NULL,
    `middle_names` VARCHAR(50) NULL,
    `national_id` VARCHAR(20) NULL,
    `birthdate_dy` TINYINT UNSIGNED NULL,
    `birthdate_mo` TINYINT UNSIGNED NULL,
    `birthdate_yr` SMALLINT NULL,
    `suffix` VARCHAR(10) NULL,
    `honorific` VARCHAR(10) NULL,
    `preferred_name` VARCHAR(20) NULL,
    `gender` VARCHAR(10) NULL,
    `job_title` VARCHAR(64) NULL,
    `preferred_language_code` VARCHAR(255) NULL,
    `system_use_type` VARCHAR(255) NULL,
    `party_name` VARCHAR(102) NULL,
    `alt_id` VARCHAR(20) NULL,
    `visibility` SMALLINT NULL,
    `preferred_locator` CHAR(36) NULL,
    `deleted` VARCHAR(10) NULL,
    `change_user_id` VARCHAR(50) NULL,
    `change_datetime` DATETIME NULL,
    `mom_admission` DATETIME NULL,
    `gestation_period` TINYINT UNSIGNED NULL,
    `brn` VARCHAR(20) NULL,
    `birth_datetime` DATETIME NULL,
    `weight` SMALLINT NULL,
    `multiple` VARCHAR(10) NULL,
    `birth_order` TINYINT UNSIGNED NULL,
    `duration_of_labor` TINYINT UNSIGNED NULL,
    `delivery_type` VARCHAR(255) NULL,
    `baby_discharge` DATETIME NULL,
    `mom_discharge` DATETIME NULL,
    `birthing_facility_id` VARCHAR(255) NULL,
    `birth_datetime_option` TINYINT UNSIGNED NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `baby_ehdi_stage` VARCHAR(255) NULL,
    `tracking_status` VARCHAR(255) NULL,
    `ht35_UniqueID` VARCHAR(255) NULL,
    `source_facility` VARCHAR(255) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Baby_Classification` (
    `baby_id` CHAR(36) NULL,
    `classf_code` CHAR(36) NULL,
    `description` LONGTEXT NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Change_log` (
    `id` CHAR(36) NULL,
    `party_id` CHAR(36) NULL,
    `change_field` VARCHAR(50) NULL,
    `original_value` LONGTEXT NULL,
    `new_value` LONGTEXT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `orig_change_datetime` DATETIME NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `merge_view_id` INT NULL,
    `orig_change_user` VARCHAR(255) NULL,
    `test_id` CHAR(36) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Contact_Role` (
    `contact_id` VARCHAR(255) NULL,
    `for_party_id` CHAR(36) NULL,
    `contact_role_type` VARCHAR(255) NULL,
    `role_start` DATETIME NULL,
    `role_end` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Contact_Role_Type` (
    `code` CHAR(36) NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` LONGTEXT NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `relation_used_for` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `E_mail` (
    `id` CHAR(36) NULL,
    `party_id` CHAR(36) NULL,
    `status_code` VARCHAR(10) NULL,
    `purpose` VARCHAR(20) NULL,
    `source` VARCHAR(64) NULL,
    `confidence_level` DOUBLE NULL,
    `start_date_dy` TINYINT UNSIGNED NULL,
    `start_date_mo` TINYINT UNSIGNED NULL,
    `start_date_yr` SMALLINT NULL,
    `end_date_dy` TINYINT UNSIGNED NULL,
    `end_date_mo` TINYINT UNSIGNED NULL,
    `end_date_yr` SMALLINT NULL,
    `email_address` VARCHAR(128) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Enrollment` (
    `id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `with_party_id` VARCHAR(255) NULL,
    `date_enrolled` DATETIME NULL,
    `service` VARCHAR(255) NULL,
    `activities` LONGTEXT NULL,
    `status` VARCHAR(255) NULL,
    `status_date` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `private_fund` VARCHAR(10) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Ethnicity` (
    `code` CHAR(36) NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` LONGTEXT NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Event` (
    `id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `facility_id` VARCHAR(255) NULL,
    `medical_person_id` VARCHAR(255) NULL,
    `event_status_code` VARCHAR(255) NULL,
    `stage_code` VARCHAR(255) NULL,
    `nursery_level_code` VARCHAR(255) NULL,
    `event_date` DATETIME NULL,
    `event_type` VARCHAR(10) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Exporting_Facility` (
    `id` VARCHAR(255) NULL,
    `protocol_used` VARCHAR(255) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Facility` (
    `id` CHAR(36) NULL,
    `is_person` VARCHAR(10) NULL,
    `system_use_type` VARCHAR(255) NULL,
    `party_name` VARCHAR(102) NULL,
    `aggregate_site_id` CHAR(36) NULL,
    `alt_id` VARCHAR(20) NULL,
    `visibility` SMALLINT NULL,
    `preferred_locator` CHAR(36) NULL,
    `deleted` VARCHAR(10) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `facility_type` VARCHAR(255) NULL,
    `facility_code` VARCHAR(255) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Frequency_Measurement` (
    `id` CHAR(36) NULL,
    `test_id` CHAR(36) NULL,
    `frequency` INT NULL,
    `wave_v` INT NULL,
    `frequency_type` VARCHAR(10) NULL,
    `percentage_correct` TINYINT UNSIGNED NULL,
    `db_level` INT NULL,
    `db_level_qualifier` VARCHAR(255) NULL,
    `masked` VARCHAR(10) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Hearing_Disposition` (
    `id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `confirmed` VARCHAR(10) NULL,
    `ear` VARCHAR(10) NULL,
    `confirmed_by_person_id` VARCHAR(255) NULL,
    `disposition_type` VARCHAR(255) NULL,
    `degree_of_loss` VARCHAR(255) NULL,
    `configuration_of_loss` VARCHAR(255) NULL,
    `date_confirmed` DATETIME NULL,
    `db_level` INT NULL,
    `db_level_qualifier` VARCHAR(255) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `date_evaluated` DATETIME NULL,
    `ht35_pkey` INT NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Insurance_Policy` (
    `id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `policy_holder_id` CHAR(36) NULL,
    `insurance_carrier_id` VARCHAR(255) NULL,
    `group_number` VARCHAR(40) NULL,
    `policy_number` VARCHAR(40) NULL,
    `insurance_type` VARCHAR(255) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Insurance_Type` (
    `code` CHAR(36) NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` LONGTEXT NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Letter_Copy` (
    `id` CHAR(36) NULL,
    `letter_id` VARCHAR(255) NULL,
    `contact_id` VARCHAR(255) NULL,
    `baby_id` CHAR(36) NULL,
    `language_code` VARCHAR(255) NULL,
    `generated_on` DATETIME NULL,
    `printed_on` DATETIME NULL,
    `sent_on` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `archive_file` LONGTEXT NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `facility_id` VARCHAR(255) NULL,
    `inQueue` VARCHAR(255) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Most_Conclusive_Result` (
    `id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `for_stage_code` VARCHAR(255) NULL,
    `is_computed` VARCHAR(10) NULL,
    `test_id` CHAR(36) NULL,
    `for_ear` VARCHAR(10) NULL,
    `date_determined_on` DATETIME NULL,
    `used_method_id` VARCHAR(255) NULL,
    `date_obsoleted` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Nursery_Level` (
    `code` CHAR(36) NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` LONGTEXT NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Object_Property_Name` (
    `code` CHAR(36) NULL,
    `obj_type_code` VARCHAR(255) NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` LONGTEXT NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `possible_values` LONGTEXT NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Party_Known_To_Facility` (
    `party_id` CHAR(36) NULL,
    `facility_id` CHAR(36) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Person` (
    `middle_names` VARCHAR(50) NULL,
    `national_id` VARCHAR(20) NULL,
    `birthdate_dy` TINYINT UNSIGNED NULL,
    `birthdate_mo` TINYINT UNSIGNED NULL,
    `birthdate_yr` SMALLINT NULL,
    `suffix` VARCHAR(10) NULL,
    `honorific` VARCHAR(10) NULL,
    `preferred_name` VARCHAR(20) NULL,
    `gender` VARCHAR(10) NULL,
    `job_title` VARCHAR(64) NULL,
    `preferred_language_code` VARCHAR(255) NULL,
    `organization` VARCHAR(255) NULL,
    `system_use_type` VARCHAR(255) NULL,
    `party_name` VARCHAR(102) NULL,
    `aggregate_site_id` CHAR(36) NULL,
    `alt_id` VARCHAR(20) NULL,
    `visibility` SMALLINT NULL,
    `preferred_locator` CHAR(36) NULL,
    `deleted` VARCHAR(10) NULL,
    `change_user_id` VARCHAR(50) NULL,
    `change_datetime` DATETIME NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `for_party_id` CHAR(36) NULL,
    `contact_role_type` VARCHAR(255) NULL,
    `role_start` DATETIME NULL,
    `role_end` DATETIME NULL,
    `ht35_pkey` INT NULL,
    `education_level` CHAR(36) NULL,
    `deceased_date_mo` VARCHAR(255) NULL,
    `deceased_date_yr` VARCHAR(255) NULL,
    `first_name` VARCHAR(50) NULL,
    `last_name` VARCHAR(50) NULL,
    `person_type` VARCHAR(10) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Person_Has_Ethnicity` (
    `person_id` CHAR(36) NULL,
    `ethnicity_code` VARCHAR(255) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Person_Has_Race` (
    `person_id` CHAR(36) NULL,
    `race_code` VARCHAR(255) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Person_Reads_Language` (
    `person_id` CHAR(36) NULL,
    `language_code` VARCHAR(255) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Phone_Number` (
    `id` CHAR(36) NULL,
    `party_id` CHAR(36) NULL,
    `status_code` VARCHAR(10) NULL,
    `purpose` VARCHAR(20) NULL,
    `best_time_start` SMALLINT NULL,
    `best_time_end` SMALLINT NULL,
    `source` VARCHAR(64) NULL,
    `confidence_level` DOUBLE NULL,
    `start_date_dy` TINYINT UNSIGNED NULL,
    `start_date_mo` TINYINT UNSIGNED NULL,
    `start_date_yr` SMALLINT NULL,
    `end_date_dy` TINYINT UNSIGNED NULL,
    `end_date_mo` TINYINT UNSIGNED NULL,
    `end_date_yr` SMALLINT NULL,
    `phone_format_id` CHAR(36) NULL,
    `ph_number` VARCHAR(32) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Property` (
    `id` CHAR(36) NULL,
    `obj_id` CHAR(36) NULL,
    `obj_type` VARCHAR(255) NULL,
    `property_name` VARCHAR(64) NULL,
    `value` LONGTEXT NULL,
    `date_created` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_nbr` TINYINT UNSIGNED NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `obj_property_name_code` VARCHAR(255) NULL,
    `ht35_pkey` INT NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Race` (
    `code` CHAR(36) NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` LONGTEXT NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Recommended_Action` (
    `id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `medical_person_id` VARCHAR(255) NULL,
    `resp_person_id` VARCHAR(255) NULL,
    `date_confirmed` DATETIME NULL,
    `date_recommended` DATETIME NULL,
    `type` VARCHAR(255) NULL,
    `action_description` LONGTEXT NULL,
    `target_dy` TINYINT UNSIGNED NULL,
    `target_mo` TINYINT UNSIGNED NULL,
    `target_yr` SMALLINT NULL,
    `status` VARCHAR(255) NULL,
    `date_status_changed` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `resp_party_id` VARCHAR(255) NULL,
    `contact_type` VARCHAR(10) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Risk_Indicator_Result` (
    `indicators_id` CHAR(36) NULL,
    `indicator_id` VARCHAR(255) NULL,
    `source_id` VARCHAR(255) NULL,
    `result` VARCHAR(10) NULL,
    `details` LONGTEXT NULL,
    `date_assessed` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Risk_Indicators` (
    `id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `date_frozen` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `State_History_Record` (
    `id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `transition_code` VARCHAR(255) NULL,
    `entered_datetime` DATETIME NULL,
    `exited_datetime` DATETIME NULL,
    `reason` LONGTEXT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `System_Person` (
    `id` CHAR(36) NULL,
    `person_type` VARCHAR(10) NULL,
    `deceased_date_mo` TINYINT UNSIGNED NULL,
    `deceased_date_yr` SMALLINT NULL,
    `deceased` VARCHAR(10) NULL,
    `last_name` VARCHAR(50) NULL,
    `first_name` VARCHAR(50) NULL,
    `middle_names` VARCHAR(50) NULL,
    `national_id` VARCHAR(20) NULL,
    `birthdate_dy` TINYINT UNSIGNED NULL,
    `birthdate_mo` TINYINT UNSIGNED NULL,
    `birthdate_yr` SMALLINT NULL,
    `suffix` VARCHAR(10) NULL,
    `honorific` VARCHAR(10) NULL,
    `preferred_name` VARCHAR(20) NULL,
    `gender` VARCHAR(10) NULL,
    `job_title` VARCHAR(64) NULL,
    `preferred_language_code` VARCHAR(255) NULL,
    `organization` VARCHAR(255) NULL,
    `system_use_type` VARCHAR(255) NULL,
    `party_name` VARCHAR(102) NULL,
    `aggregate_site_id` CHAR(36) NULL,
    `alt_id` VARCHAR(20) NULL,
    `visibility` SMALLINT NULL,
    `preferred_locator` CHAR(36) NULL,
    `deleted` VARCHAR(10) NULL,
    `change_user_id` VARCHAR(50) NULL,
    `change_datetime` DATETIME NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `education_level` CHAR(36) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Test` (
    `ID` CHAR(36) NULL,
    `event_id` CHAR(36) NULL,
    `test_type` VARCHAR(255) NULL,
    `screener_id` VARCHAR(255) NULL,
    `ear` VARCHAR(10) NULL,
    `result` VARCHAR(10) NULL,
    `test_invalid` VARCHAR(10) NULL,
    `reason_for_invalid` VARCHAR(20) NULL,
    `click_vs_tone` VARCHAR(10) NULL,
    `wave_v` INT NULL,
    `conduction` VARCHAR(10) NULL,
    `tymp_probe_frequency` INT NULL,
    `click_db_level` INT NULL,
    `click_db_level_qualifier` VARCHAR(255) NULL,
    `equip_test_id` VARCHAR(20) NULL,
    `merge_source_id` INT NULL,
    `test_date` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `scale` VARCHAR(10) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Tracking_Status_History_Record` (
    `id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `entered_datetime` DATETIME NULL,
    `exited_datetime` DATETIME NULL,
    `reason` LONGTEXT NULL,
    `from_tstatus` VARCHAR(255) NULL,
    `to_tstatus` VARCHAR(255) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `during_state` VARCHAR(255) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Transfer` (
    `id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `from_facility` VARCHAR(255) NULL,
    `to_facility` VARCHAR(255) NULL,
    `transfered_date` DATETIME NULL,
    `reason` LONGTEXT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `ht35_pkey` INT NULL,
    `centralized_db_transfer` VARCHAR(10) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `World_Language` (
    `code` CHAR(36) NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` LONGTEXT NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Party` (
    `id` CHAR(36) NULL,
    `is_person` VARCHAR(1) NULL,
    `system_use_type` CHAR(36) NULL,
    `party_name` VARCHAR(102) NULL,
    `aggregate_site_id` CHAR(36) NULL,
    `alt_id` VARCHAR(20) NULL,
    `visibility` SMALLINT NULL,
    `preferred_locator` CHAR(36) NULL,
    `deleted` VARCHAR(1) NULL,
    `entered_on` DATETIME NULL,
    `record_change_datetime` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Person_Assigned_Medical_ID_for_Birth_at_Facility` (
    `IDNumber` VARCHAR(50) NULL,
    `person_id` CHAR(36) NULL,
    `birth_id` CHAR(36) NULL,
    `facility_id` VARCHAR(255) NULL,
    `date_assigned` DATETIME NULL,
    `merge_status` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `batch_id` CHAR(36) NULL
);

CREATE TABLE `Match_Candidate` (
    `id` CHAR(36) NOT NULL,
    `Object_ID` CHAR(36) NULL,
    `view_id` INT NULL,
    `Candidate_ID1` VARCHAR(255) NULL,
    `Candidate_ID2` VARCHAR(255) NULL,
    `Candidate_ID3` VARCHAR(255) NULL,
    `confidence` FLOAT NULL,
    `batch_id` CHAR(36) NULL,
    `human_clue` VARCHAR(1024) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Import_Batch` (
    `id` CHAR(36) NOT NULL,
    `facility_id` CHAR(36) NULL,
    `data_source_id` INT NULL,
    `start_datetime` DATETIME NULL,
    `stop_datetime` DATETIME NULL,
    `error_count` INT NULL,
    `warning_count` INT NULL,
    `batch_status` TINYINT UNSIGNED NULL,
    `uses_merge_level` INT NULL,
    `data_source` VARCHAR(255) NULL,
    `pending_rows` INT NULL,
    `source_file` VARCHAR(255) NULL,
    `association_method` TINYINT UNSIGNED NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Error_Log` (
    `id` INT AUTO_INCREMENT NOT NULL,
    `view_id` INT NULL,
    `error_msg` VARCHAR(1024) NULL,
    `error_details` LONGTEXT NULL,
    `facility_id` CHAR(36) NULL,
    `batch_id` CHAR(36) NULL,
    `change_datetime` DATETIME NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Merge_View` (
    `ID` INT NOT NULL,
    `view_name` VARCHAR(100) NULL,
    `min_threshold` DOUBLE NULL,
    `high_conf_threshold` DOUBLE NULL,
    `view_sequence` INT NULL,
    `is_end_view` VARCHAR(1) NULL,
    `primary_keys` VARCHAR(255) NULL,
    `MVDeps` INT NULL,
    `mergedb_select_filter` LONGTEXT NULL,
    `base_table` VARCHAR(100) NULL,
    `alias_for` VARCHAR(100) NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Merge_View_Dependency` (
    `id` INT NOT NULL,
    `view_id` INT NULL,
    `dependant_on_view` INT NULL,
    `dep_order` INT NULL,
    `for_key` VARCHAR(100) NULL,
    `prim_key` VARCHAR(100) NULL,
    `dep_type` VARCHAR(10) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Merge_View_Field` (
    `ID` INT NOT NULL,
    `view_id` INT NULL,
    `merge_field` VARCHAR(100) NULL,
    `dest_field` VARCHAR(100) NULL,
    `conv_function` VARCHAR(255) NULL,
    `overwrite_option` VARCHAR(20) NULL,
    `UI_usage` VARCHAR(100) NULL,
    `UI_sequence` INT NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Merge_View_SQLCommand` (
    `ID` INT NOT NULL,
    `view_id` INT NULL,
    `command_text` LONGTEXT NULL,
    `command_type` VARCHAR(10) NULL,
    `command_order` INT NULL,
    `fail_ok` VARCHAR(1) NULL,
    `real_command_text` LONGTEXT NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Merge_View_Filter` (
    `ID` INT NOT NULL,
    `view_id` INT NULL,
    `sql_text` LONGTEXT NULL,
    `filter_sequence` INT NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Match_Clue` (
    `ID` INT NOT NULL,
    `view_id` INT NULL,
    `weight` FLOAT NULL,
    `merge_field` VARCHAR(255) NULL,
    `candidate_field` VARCHAR(255) NULL,
    `clue_function` VARCHAR(255) NULL,
    `clue_precision` FLOAT NULL,
    `clue_sequence` INT NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Merge_View_SQL_Queue` (
    `id` INT AUTO_INCREMENT NOT NULL,
    `view_id` INT NULL,
    `batch_id` CHAR(36) NULL,
    `sql_text` LONGTEXT NULL,
    `queued_datetime` DATETIME NULL,
    PRIMARY KEY (`id`)
);
