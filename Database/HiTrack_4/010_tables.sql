-- Tables of the HiTrack_4 database, for MariaDB (the SQL Server stand-in hands statements to it).
-- Columns are named and typed as the typed DataSets, procedure parameters and literal SQL of the
-- program read and write them. GUIDs are CHAR(36), split dates *_dy/_mo/_yr.

-- Every party (baby, person, facility, site, organisation) has a Party row; Baby, Person and
-- Facility repeat the party columns the program reads and writes on them (party_name, alt_id,
-- deleted, ...), as dsHT4Merge shows them.

CREATE TABLE `Party` (
    `id` CHAR(36) NOT NULL,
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
    PRIMARY KEY (`id`)
);

CREATE TABLE `Person` (
    `id` CHAR(36) NOT NULL,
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
    `preferred_language_code` CHAR(36) NULL,
    `organization` VARCHAR(255) NULL,
    `system_use_type` CHAR(36) NULL,
    `party_name` VARCHAR(102) NULL,
    `aggregate_site_id` CHAR(36) NULL,
    `alt_id` VARCHAR(20) NULL,
    `visibility` SMALLINT NULL,
    `preferred_locator` CHAR(36) NULL,
    `deleted` VARCHAR(10) NULL,
    `change_user_id` VARCHAR(50) NULL,
    `change_datetime` DATETIME NULL,
    `education_level` CHAR(36) NULL,
    `deceased_date_dy` TINYINT UNSIGNED NULL,
    `is_person` VARCHAR(1) NULL,
    `entered_on` DATETIME NULL,
    `record_change_datetime` DATETIME NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Baby` (
    `id` CHAR(36) NOT NULL,
    `nursery_level_code` CHAR(36) NULL,
    `total_days_in_any_nicu` TINYINT UNSIGNED NULL,
    `current_location` VARCHAR(64) NULL,
    `parent_screening_consent` VARCHAR(10) NULL,
    `parent_data_sharing_consent` VARCHAR(10) NULL,
    `consent_given_verbally` VARCHAR(255) NOT NULL DEFAULT 'N',
    `last_coalesce_date` DATETIME NULL,
    `baby_state` CHAR(36) NULL,
    `responsible_facility` CHAR(36) NULL,
    `data_entry_complete` VARCHAR(255) NULL,
    `protocol_used` CHAR(36) NULL,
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
    `preferred_language_code` CHAR(36) NULL,
    `system_use_type` CHAR(36) NULL,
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
    `delivery_type` CHAR(36) NULL,
    `baby_discharge` DATETIME NULL,
    `mom_discharge` DATETIME NULL,
    `birthing_facility_id` CHAR(36) NULL,
    `birth_datetime_option` TINYINT UNSIGNED NULL,
    `baby_ehdi_stage` CHAR(36) NULL,
    `tracking_status` CHAR(36) NULL,
    `ht35_UniqueID` VARCHAR(255) NULL,
    `tstatus_change_datetime` DATETIME NULL,
    `aggregate_site_id` CHAR(36) NULL,
    `is_person` VARCHAR(1) NULL,
    `entered_on` DATETIME NULL,
    `record_change_datetime` DATETIME NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Baby_Computed_Data` (
    `baby_id` CHAR(36) NOT NULL,
    `record_change_datetime` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`baby_id`)
);

CREATE TABLE `Facility` (
    `id` CHAR(36) NOT NULL,
    `is_person` VARCHAR(10) NULL,
    `system_use_type` CHAR(36) NULL,
    `party_name` VARCHAR(102) NULL,
    `aggregate_site_id` CHAR(36) NULL,
    `alt_id` VARCHAR(20) NULL,
    `visibility` SMALLINT NULL,
    `preferred_locator` CHAR(36) NULL,
    `deleted` VARCHAR(10) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `facility_type` CHAR(36) NULL,
    `facility_code` VARCHAR(255) NULL,
    `entered_on` DATETIME NULL,
    `record_change_datetime` DATETIME NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Facility_Group` (
    `id` CHAR(36) NOT NULL,
    `date_obsoleted` DATETIME NULL,
    `description` LONGTEXT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Facility_In_Group` (
    `group_id` CHAR(36) NOT NULL,
    `facility_id` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`group_id`, `facility_id`)
);

CREATE TABLE `Party_Known_To_Facility` (
    `party_id` CHAR(36) NOT NULL,
    `facility_id` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`party_id`, `facility_id`)
);

CREATE TABLE `Contact_Role` (
    `contact_id` CHAR(36) NULL,
    `for_party_id` CHAR(36) NULL,
    `contact_role_type` CHAR(36) NULL,
    `role_start` DATETIME NULL,
    `role_end` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `ht35_pkey` INT NULL
);

CREATE TABLE `Alias` (
    `id` CHAR(36) NOT NULL,
    `person_id` CHAR(36) NULL,
    `last_name` VARCHAR(50) NULL,
    `first_name` VARCHAR(50) NULL,
    `middle_names` VARCHAR(50) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Address` (
    `id` CHAR(36) NOT NULL,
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
    `ht35_pkey` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `E_mail` (
    `id` CHAR(36) NOT NULL,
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
    PRIMARY KEY (`id`)
);

CREATE TABLE `Phone_Number` (
    `id` CHAR(36) NOT NULL,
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
    PRIMARY KEY (`id`)
);

CREATE TABLE `Person_Assigned_Medical_ID_for_Birth_at_Facility` (
    `person_id` CHAR(36) NULL,
    `birth_id` CHAR(36) NULL,
    `facility_id` CHAR(36) NULL,
    `date_assigned` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `IDNumber` VARCHAR(50) NULL
);

CREATE TABLE `Person_Has_Ethnicity` (
    `person_id` CHAR(36) NOT NULL,
    `ethnicity_code` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`person_id`, `ethnicity_code`)
);

CREATE TABLE `Person_Has_Race` (
    `person_id` CHAR(36) NOT NULL,
    `race_code` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `ht35_pkey` INT NULL,
    PRIMARY KEY (`person_id`, `race_code`)
);

CREATE TABLE `Person_Reads_Language` (
    `person_id` CHAR(36) NOT NULL,
    `language_code` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`person_id`, `language_code`)
);

CREATE TABLE `Property` (
    `id` CHAR(36) NOT NULL,
    `obj_id` CHAR(36) NULL,
    `obj_type` CHAR(36) NULL,
    `property_name` VARCHAR(64) NULL,
    `value` LONGTEXT NULL,
    `date_created` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_nbr` TINYINT UNSIGNED NULL,
    `change_user_id` VARCHAR(50) NULL,
    `obj_property_name_code` CHAR(36) NULL,
    `ht35_pkey` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Object_Property_Name` (
    `code` CHAR(36) NOT NULL,
    `obj_type_code` CHAR(36) NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` LONGTEXT NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `possible_values` LONGTEXT NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Change_Log` (
    `id` CHAR(36) NOT NULL,
    `party_id` CHAR(36) NULL,
    `change_field` VARCHAR(50) NULL,
    `original_value` LONGTEXT NULL,
    `new_value` LONGTEXT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `orig_change_datetime` DATETIME NULL,
    `merge_view_id` INT NULL,
    `orig_change_user` VARCHAR(255) NULL,
    `test_id` CHAR(36) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Transfer` (
    `id` CHAR(36) NOT NULL,
    `baby_id` CHAR(36) NULL,
    `from_facility` CHAR(36) NULL,
    `to_facility` CHAR(36) NULL,
    `transfered_date` DATETIME NULL,
    `reason` LONGTEXT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `ht35_pkey` INT NULL,
    `centralized_db_transfer` VARCHAR(10) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Event` (
    `id` CHAR(36) NOT NULL,
    `baby_id` CHAR(36) NULL,
    `facility_id` CHAR(36) NULL,
    `medical_person_id` CHAR(36) NULL,
    `event_status_code` CHAR(36) NULL,
    `stage_code` CHAR(36) NULL,
    `nursery_level_code` CHAR(36) NULL,
    `event_date` DATETIME NULL,
    `event_type` VARCHAR(10) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Test` (
    `ID` CHAR(36) NOT NULL,
    `event_id` CHAR(36) NULL,
    `test_type` CHAR(36) NULL,
    `screener_id` CHAR(36) NULL,
    `ear` VARCHAR(10) NULL,
    `result` CHAR(36) NULL,
    `test_invalid` VARCHAR(10) NULL,
    `reason_for_invalid` VARCHAR(20) NULL,
    `click_vs_tone` VARCHAR(10) NULL,
    `wave_v` INT NULL,
    `conduction` CHAR(36) NULL,
    `tymp_probe_frequency` INT NULL,
    `click_db_level` INT NULL,
    `click_db_level_qualifier` VARCHAR(255) NULL,
    `equip_test_id` VARCHAR(20) NULL,
    `merge_source_id` INT NULL,
    `test_date` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `ht35_pkey` INT NULL,
    `scale` VARCHAR(10) NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Frequency_Measurement` (
    `id` CHAR(36) NOT NULL,
    `test_id` CHAR(36) NULL,
    `frequency` INT NULL,
    `wave_v` INT NULL,
    `frequency_type` VARCHAR(10) NULL,
    `percentage_correct` TINYINT UNSIGNED NULL,
    `db_level` INT NULL,
    `db_level_qualifier` CHAR(36) NULL,
    `masked` VARCHAR(10) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `ht35_pkey` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Audiogram` (
    `id` CHAR(36) NOT NULL,
    `baby_id` CHAR(36) NULL,
    `title` VARCHAR(64) NULL,
    `date_created` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `event_id` CHAR(36) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Audiogram_Consists_Of_Tests` (
    `audiogram_id` CHAR(36) NOT NULL,
    `test_id` CHAR(36) NOT NULL,
    `line_color` INT NULL,
    `line_symbol` LONGTEXT NULL,
    `no_response_symbol` LONGTEXT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`audiogram_id`, `test_id`)
);

CREATE TABLE `Amplification` (
    `id` CHAR(36) NOT NULL,
    `baby_id` CHAR(36) NULL,
    `ear` VARCHAR(10) NULL,
    `type` CHAR(36) NULL,
    `style` CHAR(36) NULL,
    `date_fitted` DATETIME NULL,
    `discontinued_date` DATETIME NULL,
    `manufacturer` VARCHAR(64) NULL,
    `model_number` VARCHAR(40) NULL,
    `serial_number` VARCHAR(40) NULL,
    `warranty_date` DATETIME NULL,
    `date_of_purchase` DATETIME NULL,
    `fitter_id` CHAR(36) NULL,
    `processing_type` CHAR(36) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `ht35_pkey` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Baby_Classification` (
    `baby_id` CHAR(36) NOT NULL,
    `classf_code` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `outcome_date` DATETIME NULL,
    PRIMARY KEY (`baby_id`, `classf_code`)
);

CREATE TABLE `Enrollment` (
    `id` CHAR(36) NOT NULL,
    `baby_id` CHAR(36) NULL,
    `with_party_id` CHAR(36) NULL,
    `date_enrolled` DATETIME NULL,
    `service` CHAR(36) NULL,
    `activities` LONGTEXT NULL,
    `status` CHAR(36) NULL,
    `status_date` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `ht35_pkey` INT NULL,
    `private_fund` VARCHAR(10) NULL,
    `age_at_enrollment` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Hearing_Disposition` (
    `id` CHAR(36) NOT NULL,
    `baby_id` CHAR(36) NULL,
    `confirmed` VARCHAR(10) NULL,
    `ear` VARCHAR(10) NULL,
    `confirmed_by_person_id` CHAR(36) NULL,
    `disposition_type` CHAR(36) NULL,
    `degree_of_loss` CHAR(36) NULL,
    `configuration_of_loss` CHAR(36) NULL,
    `date_confirmed` DATETIME NULL,
    `db_level` INT NULL,
    `db_level_qualifier` CHAR(36) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `date_evaluated` DATETIME NULL,
    `ht35_pkey` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Insurance_Policy` (
    `id` CHAR(36) NOT NULL,
    `baby_id` CHAR(36) NULL,
    `policy_holder_id` CHAR(36) NULL,
    `insurance_carrier_id` CHAR(36) NULL,
    `group_number` VARCHAR(40) NULL,
    `policy_number` VARCHAR(40) NULL,
    `insurance_type` CHAR(36) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `ht35_pkey` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Letter_Copy` (
    `id` CHAR(36) NOT NULL,
    `letter_id` CHAR(36) NULL,
    `contact_id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `language_code` CHAR(36) NULL,
    `generated_on` DATETIME NULL,
    `printed_on` DATETIME NULL,
    `sent_on` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `archive_file` LONGTEXT NULL,
    `ht35_pkey` INT NULL,
    `facility_id` CHAR(36) NULL,
    `inQueue` VARCHAR(1) NULL,
    `manual_request` VARCHAR(1) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Letter_Copy_File` (
    `id` CHAR(36) NOT NULL,
    `letter_data` LONGBLOB NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Most_Conclusive_Result` (
    `id` CHAR(36) NOT NULL,
    `baby_id` CHAR(36) NULL,
    `for_stage_code` CHAR(36) NULL,
    `is_computed` VARCHAR(10) NULL,
    `test_id` CHAR(36) NULL,
    `for_ear` VARCHAR(10) NULL,
    `date_determined_on` DATETIME NULL,
    `used_method_id` CHAR(36) NULL,
    `date_obsoleted` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Recommended_Action` (
    `id` CHAR(36) NOT NULL,
    `baby_id` CHAR(36) NULL,
    `medical_person_id` CHAR(36) NULL,
    `resp_person_id` CHAR(36) NULL,
    `date_confirmed` DATETIME NULL,
    `date_recommended` DATETIME NULL,
    `type` CHAR(36) NULL,
    `action_description` LONGTEXT NULL,
    `target_dy` TINYINT UNSIGNED NULL,
    `target_mo` TINYINT UNSIGNED NULL,
    `target_yr` SMALLINT NULL,
    `status` CHAR(36) NULL,
    `date_status_changed` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `ht35_pkey` INT NULL,
    `resp_party_id` CHAR(36) NULL,
    `contact_type` CHAR(36) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Risk_Indicators` (
    `id` CHAR(36) NOT NULL,
    `baby_id` CHAR(36) NULL,
    `date_frozen` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `ht35_pkey` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Risk_Indicator_Result` (
    `indicators_id` CHAR(36) NOT NULL,
    `indicator_id` CHAR(36) NOT NULL,
    `source_id` CHAR(36) NULL,
    `result` VARCHAR(10) NULL,
    `details` LONGTEXT NULL,
    `date_assessed` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`indicators_id`, `indicator_id`)
);

CREATE TABLE `State_History_Record` (
    `id` CHAR(36) NOT NULL,
    `baby_id` CHAR(36) NULL,
    `transition_code` CHAR(36) NULL,
    `entered_datetime` DATETIME NULL,
    `exited_datetime` DATETIME NULL,
    `reason` LONGTEXT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `ht35_pkey` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Tracking_Status_History_Record` (
    `id` CHAR(36) NOT NULL,
    `baby_id` CHAR(36) NULL,
    `entered_datetime` DATETIME NULL,
    `exited_datetime` DATETIME NULL,
    `reason` LONGTEXT NULL,
    `from_tstatus` CHAR(36) NULL,
    `to_tstatus` CHAR(36) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `during_state` CHAR(36) NULL,
    `ht35_pkey` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Baby_Basket` (
    `ht_user_id` CHAR(36) NOT NULL,
    `baby_id` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`ht_user_id`, `baby_id`)
);

CREATE TABLE `Action_Type` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Amplification_Style` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Amplification_Type` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Configuration_Of_Loss` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Degree_Of_Loss` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Disposition_Type` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Education` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Enrollment_Status` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Ethnicity` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Event_Status` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Insurance_Type` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Nursery_Level` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Processing_Type` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Race` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Recommendation_Status` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Response_Type` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Service_Type` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `System_Use_Type` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `World_Language` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Object_Type` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Test_Type` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Test_Result` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Tracking_Status` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Facility_Type` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Data_Format_Definition` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `EHDI_Stage` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `label` VARCHAR(100) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Contact_Role_Type` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `relation_used_for` VARCHAR(10) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `HTClassification` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` VARCHAR(1024) NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `label` VARCHAR(100) NULL,
    `UITreeDepth` TINYINT UNSIGNED NULL,
    `UITreeSequence` INT NULL,
    `parent_classification_code` CHAR(36) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Protocol_State` (
    `code` CHAR(36) NOT NULL,
    `alt_code` VARCHAR(20) NULL,
    `description` LONGTEXT NULL,
    `date_obsoleted` DATETIME NULL,
    `visibility` SMALLINT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `UITreeDepth` TINYINT UNSIGNED NULL,
    `UITreeSequence` TINYINT UNSIGNED NULL,
    `UIAction` VARCHAR(255) NULL,
    `parent_state_code` CHAR(36) NULL,
    `label` VARCHAR(64) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `folder_description` VARCHAR(1024) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `HTProtocol` (
    `id` CHAR(36) NOT NULL,
    `protocol_name` VARCHAR(100) NULL,
    `description` VARCHAR(1024) NULL,
    `starting_state` CHAR(36) NULL,
    `starting_stage` CHAR(36) NULL,
    `date_obsoleted` DATETIME NULL,
    `list_order` INT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Protocol_Used_By_Facility` (
    `facility_id` CHAR(36) NOT NULL,
    `protocol_id` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`facility_id`, `protocol_id`)
);

CREATE TABLE `State_Is_For_Protocol` (
    `protocol_id` CHAR(36) NOT NULL,
    `state_code` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`protocol_id`, `state_code`)
);

CREATE TABLE `EHDI_Stage_Is_For_Protocol` (
    `protocol_id` CHAR(36) NOT NULL,
    `stage_code` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`protocol_id`, `stage_code`)
);

CREATE TABLE `Classification_Is_For_Stage` (
    `classf_code` CHAR(36) NOT NULL,
    `stage_code` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`classf_code`, `stage_code`)
);

CREATE TABLE `Test_Type_Is_For_Stage` (
    `test_type_code` CHAR(36) NOT NULL,
    `stage_code` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`test_type_code`, `stage_code`)
);

CREATE TABLE `Test_Result_Is_For_Test_Type` (
    `result_code` CHAR(36) NOT NULL,
    `type_code` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`result_code`, `type_code`)
);

CREATE TABLE `State_Transition` (
    `code` CHAR(36) NOT NULL,
    `from_state_code` CHAR(36) NULL,
    `to_state_code` CHAR(36) NULL,
    `precendence` TINYINT UNSIGNED NULL,
    `explanation` LONGTEXT NULL,
    `transition_action` VARCHAR(255) NULL,
    `suggestion_level` VARCHAR(255) NULL,
    `date_obsoleted` DATETIME NULL,
    `change_tstatus_to` CHAR(36) NULL,
    `protocol_id` CHAR(36) NULL,
    `transition_name` VARCHAR(100) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Recommended_Action_Template` (
    `id` CHAR(36) NOT NULL,
    `action_type_code` CHAR(36) NULL,
    `action_description` LONGTEXT NULL,
    `relative_target_date` INT NULL,
    `state_code` CHAR(36) NULL,
    `protocol_id` CHAR(36) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `MCR_Method_Preset` (
    `id` CHAR(36) NOT NULL,
    `description` VARCHAR(1024) NULL,
    `list_order` INT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Result_Computation_Method` (
    `id` CHAR(36) NOT NULL,
    `description` LONGTEXT NULL,
    `ears_to_consider` VARCHAR(255) NULL,
    `age_of_tests_to_consider` TINYINT UNSIGNED NULL,
    `test_age_function` VARCHAR(255) NULL,
    `max_nicu_level_function` VARCHAR(255) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `state_code` CHAR(36) NULL,
    `method_enabled` VARCHAR(1) NULL,
    `preset_id` CHAR(36) NULL,
    `stage_code` CHAR(36) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Test_Result_Ranking_Rule` (
    `id` CHAR(36) NOT NULL,
    `method_id` CHAR(36) NULL,
    `test_type_code` CHAR(36) NULL,
    `test_result_code` CHAR(36) NULL,
    `factor` INT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Risk_Indicator` (
    `id` CHAR(36) NOT NULL,
    `label` VARCHAR(64) NULL,
    `description` LONGTEXT NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `visibility` SMALLINT NULL,
    `risk_level` TINYINT UNSIGNED NULL,
    `default_value` VARCHAR(10) NULL,
    `required` VARCHAR(10) NULL,
    `auto_fill_condition` LONGTEXT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `group_id` CHAR(36) NULL,
    `alt_code` VARCHAR(20) NULL,
    `date_obsoleted` DATETIME NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Risk_Indicator_Group` (
    `id` CHAR(36) NOT NULL,
    `label` VARCHAR(64) NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `description` LONGTEXT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `facility_id` CHAR(36) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Letter` (
    `id` CHAR(36) NOT NULL,
    `title` VARCHAR(64) NULL,
    `description` LONGTEXT NULL,
    `use_criteria` LONGTEXT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `alt_code` VARCHAR(20) NULL,
    `date_obsoleted` DATETIME NULL,
    `letter_type` CHAR(36) NULL,
    `recipient_role` CHAR(36) NULL,
    `list_order` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Letter_Usage` (
    `letter_id` CHAR(36) NOT NULL,
    `facility_id` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`letter_id`, `facility_id`)
);

CREATE TABLE `Letter_Is_For_State_And_Baby_Role` (
    `letter_id` CHAR(36) NOT NULL,
    `state_code` CHAR(36) NOT NULL,
    `baby_role_code` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `use_criteria` LONGTEXT NULL,
    PRIMARY KEY (`letter_id`, `state_code`, `baby_role_code`)
);

CREATE TABLE `Letter_Qualification` (
    `id` CHAR(36) NOT NULL,
    `letter_id` CHAR(36) NULL,
    `condition1_code` CHAR(36) NULL,
    `condition2_code` CHAR(36) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Letter_Template_Custom` (
    `id` CHAR(36) NOT NULL,
    `letter_id` CHAR(36) NULL,
    `language_code` CHAR(36) NULL,
    `letter_template_file` LONGBLOB NULL,
    `for_facility_id` CHAR(36) NULL,
    `data_format` VARCHAR(10) NULL,
    `change_datetime` DATETIME NULL DEFAULT CURRENT_TIMESTAMP,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Letter_Merge_Fields` (
    `id` CHAR(36) NOT NULL,
    `merge_field` VARCHAR(255) NULL,
    `merge_field_desc` VARCHAR(255) NULL,
    `belongs_to_group` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Merge_Fields_for_Letter_Templates_Custom` (
    `id` CHAR(36) NOT NULL,
    `template_id` CHAR(36) NULL,
    `merge_field_id` CHAR(36) NULL,
    `merge_field_position` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `HT_User` (
    `id` CHAR(36) NOT NULL,
    `username` VARCHAR(50) NULL,
    `password` VARCHAR(128) NULL,
    `password_expiration_date` DATETIME NULL,
    `days_to_expire` SMALLINT NULL,
    `active` VARCHAR(1) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `known_to_site_id` CHAR(36) NULL,
    `password_changed_datetime` DATETIME NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `User_Group` (
    `id` CHAR(36) NOT NULL,
    `description` VARCHAR(100) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `HT_User_In_User_Group` (
    `ht_user_id` CHAR(36) NOT NULL,
    `user_group_id` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`ht_user_id`, `user_group_id`)
);

CREATE TABLE `Access_Right` (
    `id` CHAR(36) NOT NULL,
    `description` VARCHAR(100) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `User_Group_Possesses_Access_Right` (
    `user_group_id` CHAR(36) NOT NULL,
    `access_right_id` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`user_group_id`, `access_right_id`)
);

CREATE TABLE `HT_User_Uses_Facility_Group` (
    `group_id` CHAR(36) NOT NULL,
    `user_id` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`group_id`, `user_id`)
);

CREATE TABLE `HT_Parameter` (
    `system_wide_default` VARCHAR(1024) NULL,
    `code` CHAR(36) NOT NULL,
    `task_area` VARCHAR(100) NULL,
    `param_name` VARCHAR(100) NULL,
    `task` VARCHAR(100) NULL,
    `description` LONGTEXT NULL,
    `site_settable` VARCHAR(1) NULL,
    `user_settable` VARCHAR(1) NULL,
    `group_settable` VARCHAR(1) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `facility_settable` VARCHAR(1) NULL,
    `data_domain` VARCHAR(1024) NULL,
    `UIentry_type` VARCHAR(20) NULL,
    PRIMARY KEY (`code`)
);

CREATE TABLE `Setting` (
    `id` CHAR(36) NOT NULL,
    `parameter_code` CHAR(36) NULL,
    `obj_id` CHAR(36) NULL,
    `obj_type` VARCHAR(1) NULL,
    `value` VARCHAR(4096) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Form_Settings` (
    `id` CHAR(36) NOT NULL,
    `form_id` INT NULL,
    `g_or_f_id` CHAR(36) NULL,
    `user_id` CHAR(36) NULL,
    `name` VARCHAR(100) NULL,
    `content` LONGBLOB NULL,
    `change_datetime` DATETIME NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `External_Link` (
    `ID` CHAR(36) NOT NULL,
    `Link_Name` VARCHAR(100) NULL,
    `Link_URL` VARCHAR(400) NULL,
    `Baby_ID_Parameter_Name` VARCHAR(50) NULL,
    `Additional_parameters` VARCHAR(100) NULL,
    `g_or_f_id` CHAR(36) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `list_order` INT NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Nursery_Group` (
    `id` CHAR(36) NOT NULL,
    `date_obsoleted` DATETIME NULL,
    `description` LONGTEXT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Nursery_In_Group` (
    `group_id` CHAR(36) NOT NULL,
    `nursery_id` CHAR(36) NOT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`group_id`, `nursery_id`)
);

CREATE TABLE `Database_History` (
    `id` INT AUTO_INCREMENT NOT NULL,
    `Category` VARCHAR(50) NULL,
    `Details` VARCHAR(500) NULL,
    `DB_Version` SMALLINT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `View_Log` (
    `id` INT AUTO_INCREMENT NOT NULL,
    `ht_user_id` CHAR(36) NULL,
    `baby_id` CHAR(36) NULL,
    `view_datetime` DATETIME NULL,
    `view_description` VARCHAR(255) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `HT_Export_History` (
    `id` INT AUTO_INCREMENT NOT NULL,
    `facility_id` CHAR(36) NULL,
    `export_desc` VARCHAR(100) NULL,
    `export_date` DATETIME NULL,
    `total_babies_exported` INT NULL,
    `total_rows_exported` INT NULL,
    `start_date_criteria` DATETIME NULL,
    `end_date_criteria` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Reports_Config` (
    `ReportID` INT NOT NULL,
    `Title` VARCHAR(100) NULL,
    `Description` LONGTEXT NULL,
    `facility_use` VARCHAR(1) NULL,
    `central_use` VARCHAR(1) NULL,
    `list_order` INT NULL,
    `date_obsoleted` DATETIME NULL,
    `report_category` TINYINT UNSIGNED NULL,
    PRIMARY KEY (`ReportID`)
);

CREATE TABLE `User_Defined_Report_Parent_Element` (
    `id` INT NOT NULL,
    `procedure_name` VARCHAR(100) NULL,
    `parent_element_UI_name` VARCHAR(100) NULL,
    `requires_selection_rule` VARCHAR(1024) NULL,
    `list_order` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `User_Defined_Report_Element` (
    `id` INT NOT NULL,
    `parent_element_id` INT NULL,
    `description` VARCHAR(255) NULL,
    `select_by_default` VARCHAR(1) NULL,
    `parent_classification_code` VARCHAR(36) NULL,
    `select_list` VARCHAR(1024) NULL,
    `list_order` INT NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Equipment` (
    `ID` INT NOT NULL,
    `Equipment_Type` INT NULL,
    `EquipmentName` VARCHAR(50) NULL,
    `SerialNumber` VARCHAR(50) NULL,
    `ModelName` VARCHAR(50) NULL,
    `execution_parameters` VARCHAR(400) NULL,
    `File_Location` VARCHAR(1000) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Equipment_Type` (
    `ID` INT NOT NULL,
    `Data_Model_Used` INT NULL,
    `Equip_Type_Name` VARCHAR(255) NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `date_obsoleted` DATETIME NULL,
    `Visability` SMALLINT NULL,
    `Executable_Path` VARCHAR(255) NULL,
    `Exe_Handle` VARCHAR(255) NULL,
    `file_name` VARCHAR(255) NULL,
    `version` VARCHAR(255) NULL,
    `import_alias` VARCHAR(255) NULL,
    `uses_merge_level` INT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Equipment_Type_Custom` (
    `ID` INT NOT NULL,
    `Data_Model_Used` INT NULL,
    `Equip_Type_Name` VARCHAR(255) NULL,
    `list_order` TINYINT UNSIGNED NULL,
    `date_obsoleted` DATETIME NULL,
    `Visability` SMALLINT NULL,
    `Executable_Path` VARCHAR(255) NULL,
    `Exe_Handle` VARCHAR(255) NULL,
    `file_name` VARCHAR(255) NULL,
    `version` VARCHAR(255) NULL,
    `import_alias` VARCHAR(255) NULL,
    `alt_id` VARCHAR(20) NULL,
    `uses_merge_level` INT NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `entered_by` VARCHAR(50) NULL,
    `import_file_fullpath` VARCHAR(255) NULL,
    `import_file_includes_headers` VARCHAR(1) NULL,
    `import_file_delimiter` VARCHAR(10) NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Data_Source_Column_Mapping` (
    `ID` CHAR(36) NOT NULL,
    `custom_etype_Id` INT NULL,
    `import_column_name` VARCHAR(255) NULL,
    `target_schema_line` VARCHAR(255) NULL,
    `format_option` VARCHAR(255) NULL,
    `sequence` INT NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Equipment_Used_At_Facility` (
    `equip_id` INT NOT NULL,
    `facility_id` CHAR(36) NOT NULL,
    `protocol_at_facility` VARCHAR(100) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`equip_id`, `facility_id`)
);

CREATE TABLE `Match_History_Record` (
    `id` CHAR(36) NOT NULL,
    `merge_view_id` TINYINT UNSIGNED NULL,
    `primary_key` CHAR(36) NULL,
    `matched_to` CHAR(36) NULL,
    `manual_match` VARCHAR(10) NULL,
    `confidence` DECIMAL(18,4) NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    `facility_id` CHAR(36) NULL,
    `batch_id` CHAR(36) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Merge_History_For_Facility` (
    `id` INT AUTO_INCREMENT NOT NULL,
    `facility_id` CHAR(36) NULL,
    `started_datetime` DATETIME NULL,
    `finished_datetime` DATETIME NULL,
    `invalidated_datetime` DATETIME NULL,
    `change_datetime` DATETIME NULL,
    `change_user_id` VARCHAR(50) NULL,
    PRIMARY KEY (`id`)
);

CREATE TABLE `Code_Value_Mapping` (
    `ID` INT NOT NULL,
    `Merge_Table` VARCHAR(255) NULL,
    `Merge_Field` VARCHAR(255) NULL,
    `Convert_Table` VARCHAR(100) NULL,
    `Convert_Field` VARCHAR(255) NULL,
    `Convert_Value_Field` VARCHAR(255) NULL,
    `data_usage` VARCHAR(255) NULL,
    `Base_Table_Name` VARCHAR(255) NULL,
    `Base_Table_PK` VARCHAR(255) NULL,
    `Base_Table_FK` VARCHAR(255) NULL,
    `Update_Import_FilterSQL` LONGTEXT NULL,
    `merge_view_id` INT NULL,
    `Description_Field` VARCHAR(255) NULL,
    `non_code_length_minimum` TINYINT UNSIGNED NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Data_Translation_Strategy` (
    `ID` INT NOT NULL,
    `for_data_model` INT NULL,
    `starting_action` INT NULL,
    `date_obsoleted` DATETIME NULL,
    `precedence` INT NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Import_Data_Model` (
    `ID` INT NOT NULL,
    `Model_Name` VARCHAR(255) NULL,
    `Model_Version` VARCHAR(255) NULL,
    `SchemaFilePath` VARCHAR(255) NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Translation_Action` (
    `ID` INT NOT NULL,
    `Action_Name` VARCHAR(255) NULL,
    `Parent_Action_ID` INT NULL,
    `Iterative_INIT_EXPR` LONGTEXT NULL,
    `Iterative_INCR_EXPR` LONGTEXT NULL,
    `Traverse_To_ID` VARCHAR(255) NULL,
    `Boolean_Expr` LONGTEXT NULL,
    `TRUE_Action_ID` INT NULL,
    `FALSE_Action_ID` INT NULL,
    `Precedence` INT NULL,
    `Action_Type` VARCHAR(255) NULL,
    `used_for_strategy` INT NULL,
    PRIMARY KEY (`ID`)
);

CREATE TABLE `Translation_Action_Parameter` (
    `ID` INT NOT NULL,
    `Action_ID` INT NULL,
    `Source_Field` VARCHAR(255) NULL,
    `Dest_table` VARCHAR(255) NULL,
    `Dest_Field` VARCHAR(255) NULL,
    `Copy_Value` LONGTEXT NULL,
    `Copy_Value_Data_Type` VARCHAR(255) NULL,
    `Transform_Function` LONGTEXT NULL,
    `Precedence` TINYINT UNSIGNED NULL,
    PRIMARY KEY (`ID`)
);
