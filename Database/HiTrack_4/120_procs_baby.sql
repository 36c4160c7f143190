-- Procedures for people, the baby record, the baby list and transfers (003 DacAddress, DacEmail,
-- DacPhoneNumber, DacPerson, DacPersonHasRace, DacPartyInfo, DacMedId, DacContacts, DacBabyDetail,
-- DacBabyList, DacBabyPicture, DacBabyTransfer, DacInsurance, DacProperty, DacObjectPropertyName,
-- DacPersonList, DacStateTreeView, Contacts, PersonInfo, BabyTransfer, BabyTransitions, babyDetail).
-- Parameters are named as the callers' SqlParameters without '@'; columns are written with their
-- table alias, since a parameter wins over a column of the same name.
-- A baby is a Party row and a Baby row (which repeats the person columns); a contact person is a
-- Party row and a Person row. The list procedures run the client's where-clause fragments (the
-- stand-in hands them over already translated) as dynamic SQL with PREPARE/EXECUTE.

-- Columns the callers read that the tables lack.
ALTER TABLE `Property` ADD COLUMN IF NOT EXISTS `for_party_id` CHAR(36) NULL;
ALTER TABLE `Baby_Computed_Data` ADD COLUMN IF NOT EXISTS `PC_id` CHAR(36) NULL;
ALTER TABLE `Baby_Computed_Data` ADD COLUMN IF NOT EXISTS `PCP_id` CHAR(36) NULL;

-- The contact screens group the role types by relation_used_for: 1 to 3 are the baby's groups
-- (family and contacts, care providers, early intervention), 4 the facility's (staff roles).
UPDATE Contact_Role_Type t SET t.relation_used_for =
       CASE WHEN t.code IN ('CAAABBBB-FA1C-4398-9230-045D3CE59641', 'CAAABBBB-FA1C-4398-9230-045D3CE59642',
                            'CAAABBBB-FA1C-4398-9230-045D3CE59643', 'CAAABBBB-FA1C-4398-9230-045D3CE59644',
                            'CAAABBBB-FA1C-4398-9230-045D3CE59657', 'CAAABBBB-FA1C-4398-9230-045D3CE59658') THEN '1'
            WHEN t.code IN ('CAAABBBB-FA1C-4398-9230-045D3CE59645', 'CAAABBBB-FA1C-4398-9230-045D3CE59646',
                            'CAAABBBB-FA1C-4398-9230-045D3CE59647', 'CAAABBBB-FA1C-4398-9230-045D3CE59649') THEN '2'
            WHEN t.code = 'CAAABBBB-FA1C-4398-9230-045D3CE59648' THEN '3'
            ELSE '4' END
 WHERE t.relation_used_for IS NULL AND t.code LIKE 'CAAABBBB-FA1C-4398-9230-045D3CE596%';

DELIMITER $$

-- ---------------------------------------------------------------------------------------------
-- Ids
-- ---------------------------------------------------------------------------------------------

-- procGetNextGuid: a new id for a row the client is about to add.
DROP PROCEDURE IF EXISTS procGetNextGuid$$
CREATE PROCEDURE procGetNextGuid(OUT NextID CHAR(36))
BEGIN
    SET NextID = master.newid();
END$$

-- ---------------------------------------------------------------------------------------------
-- Address, E_mail, Phone_Number of a party (DsAddress, DsEmail, DsPhoneNumber)
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procAddressList$$
CREATE PROCEDURE procAddressList(IN party_id CHAR(36))
BEGIN
    SELECT a.* FROM Address a WHERE a.party_id = party_id ORDER BY a.change_datetime;
END$$

-- An address always has its type, use and CASS flag (dsHT4Merge, the transfer file, requires them):
-- domestic, residential and not CASS certified unless given.
DROP PROCEDURE IF EXISTS procAddressInsert$$
CREATE PROCEDURE procAddressInsert(IN id CHAR(36), IN party_id CHAR(36), IN status_code VARCHAR(1), IN purpose VARCHAR(20), IN source VARCHAR(64), IN confidence_level DOUBLE, IN start_date_dy INT, IN start_date_mo INT, IN start_date_yr INT, IN end_date_dy INT, IN end_date_mo INT, IN end_date_yr INT, IN address_type VARCHAR(1), IN address_use VARCHAR(1), IN line_1 VARCHAR(64), IN line_2 VARCHAR(64), IN line_3 VARCHAR(64), IN city_state_zip_equiv VARCHAR(64), IN city VARCHAR(32), IN county VARCHAR(100), IN state VARCHAR(2), IN zip VARCHAR(10), IN country VARCHAR(64), IN po_box VARCHAR(32), IN zip4 VARCHAR(4), IN carrier_route_code VARCHAR(5), IN postal_country_code VARCHAR(6), IN postal_state_code VARCHAR(6), IN delivery_point VARCHAR(6), IN longitude DOUBLE, IN latitude DOUBLE, IN CASS_certified VARCHAR(1), IN CASS_certified_on DATETIME, IN change_user_id VARCHAR(30))
BEGIN
    INSERT INTO Address (id, party_id, status_code, purpose, source, confidence_level, start_date_dy, start_date_mo, start_date_yr, end_date_dy, end_date_mo, end_date_yr, address_type, address_use, line_1, line_2, line_3, city_state_zip_equiv, city, county, state, zip, country, PO_Box, zip4, carrier_route_code, postal_country_code, postal_state_code, delivery_point, longitude, latitude, CASS_certified, CASS_certified_on, change_datetime, change_user_id)
    VALUES (id, party_id, status_code, purpose, source, confidence_level, start_date_dy, start_date_mo, start_date_yr, end_date_dy, end_date_mo, end_date_yr, COALESCE(address_type, 'D'), COALESCE(address_use, 'R'), line_1, line_2, line_3, city_state_zip_equiv, city, county, state, zip, country, po_box, zip4, carrier_route_code, postal_country_code, postal_state_code, delivery_point, longitude, latitude, COALESCE(CASS_certified, 'N'), CASS_certified_on, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procAddressModify$$
CREATE PROCEDURE procAddressModify(IN id CHAR(36), IN party_id CHAR(36), IN status_code VARCHAR(1), IN purpose VARCHAR(20), IN source VARCHAR(64), IN confidence_level DOUBLE, IN start_date_dy INT, IN start_date_mo INT, IN start_date_yr INT, IN end_date_dy INT, IN end_date_mo INT, IN end_date_yr INT, IN address_type VARCHAR(1), IN address_use VARCHAR(1), IN line_1 VARCHAR(64), IN line_2 VARCHAR(64), IN line_3 VARCHAR(64), IN city_state_zip_equiv VARCHAR(64), IN city VARCHAR(32), IN county VARCHAR(100), IN state VARCHAR(2), IN zip VARCHAR(10), IN country VARCHAR(64), IN po_box VARCHAR(32), IN zip4 VARCHAR(4), IN carrier_route_code VARCHAR(5), IN postal_country_code VARCHAR(6), IN postal_state_code VARCHAR(6), IN delivery_point VARCHAR(6), IN longitude DOUBLE, IN latitude DOUBLE, IN CASS_certified VARCHAR(1), IN CASS_certified_on DATETIME, IN change_user_id VARCHAR(30), IN change_datetime DATETIME)
BEGIN
    UPDATE Address t
       SET t.party_id = party_id,
           t.status_code = status_code,
           t.purpose = purpose,
           t.source = source,
           t.confidence_level = confidence_level,
           t.start_date_dy = start_date_dy,
           t.start_date_mo = start_date_mo,
           t.start_date_yr = start_date_yr,
           t.end_date_dy = end_date_dy,
           t.end_date_mo = end_date_mo,
           t.end_date_yr = end_date_yr,
           t.address_type = COALESCE(address_type, t.address_type, 'D'),
           t.address_use = COALESCE(address_use, t.address_use, 'R'),
           t.line_1 = line_1,
           t.line_2 = line_2,
           t.line_3 = line_3,
           t.city_state_zip_equiv = city_state_zip_equiv,
           t.city = city,
           t.county = county,
           t.state = state,
           t.zip = zip,
           t.country = country,
           t.PO_Box = po_box,
           t.zip4 = zip4,
           t.carrier_route_code = carrier_route_code,
           t.postal_country_code = postal_country_code,
           t.postal_state_code = postal_state_code,
           t.delivery_point = delivery_point,
           t.longitude = longitude,
           t.latitude = latitude,
           t.CASS_certified = COALESCE(CASS_certified, t.CASS_certified, 'N'),
           t.CASS_certified_on = CASS_certified_on,
           t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.id = id;
END$$

DROP PROCEDURE IF EXISTS procAddressRemove$$
CREATE PROCEDURE procAddressRemove(IN id CHAR(36))
BEGIN
    DELETE FROM Address WHERE Address.id = id;
END$$

DROP PROCEDURE IF EXISTS procEmailList$$
CREATE PROCEDURE procEmailList(IN party_id CHAR(36))
BEGIN
    SELECT e.* FROM E_mail e WHERE e.party_id = party_id ORDER BY e.change_datetime;
END$$

DROP PROCEDURE IF EXISTS procEmailInsert$$
CREATE PROCEDURE procEmailInsert(IN id CHAR(36), IN party_id CHAR(36), IN status_code VARCHAR(1), IN purpose VARCHAR(20), IN source VARCHAR(64), IN confidence_level DOUBLE, IN start_date_dy INT, IN start_date_mo INT, IN start_date_yr INT, IN end_date_dy INT, IN end_date_mo INT, IN end_date_yr INT, IN email_address VARCHAR(128), IN change_user_id VARCHAR(30))
BEGIN
    INSERT INTO E_mail (id, party_id, status_code, purpose, source, confidence_level, start_date_dy, start_date_mo, start_date_yr, end_date_dy, end_date_mo, end_date_yr, email_address, change_datetime, change_user_id)
    VALUES (id, party_id, status_code, purpose, source, confidence_level, start_date_dy, start_date_mo, start_date_yr, end_date_dy, end_date_mo, end_date_yr, email_address, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procEmailModify$$
CREATE PROCEDURE procEmailModify(IN id CHAR(36), IN party_id CHAR(36), IN status_code VARCHAR(1), IN purpose VARCHAR(20), IN source VARCHAR(64), IN confidence_level DOUBLE, IN start_date_dy INT, IN start_date_mo INT, IN start_date_yr INT, IN end_date_dy INT, IN end_date_mo INT, IN end_date_yr INT, IN email_address VARCHAR(128), IN change_user_id VARCHAR(30), IN change_datetime DATETIME)
BEGIN
    UPDATE E_mail t
       SET t.party_id = party_id,
           t.status_code = status_code,
           t.purpose = purpose,
           t.source = source,
           t.confidence_level = confidence_level,
           t.start_date_dy = start_date_dy,
           t.start_date_mo = start_date_mo,
           t.start_date_yr = start_date_yr,
           t.end_date_dy = end_date_dy,
           t.end_date_mo = end_date_mo,
           t.end_date_yr = end_date_yr,
           t.email_address = email_address,
           t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.id = id;
END$$

DROP PROCEDURE IF EXISTS procEmailRemove$$
CREATE PROCEDURE procEmailRemove(IN id CHAR(36))
BEGIN
    DELETE FROM E_mail WHERE E_mail.id = id;
END$$

DROP PROCEDURE IF EXISTS procPhoneNumberList$$
CREATE PROCEDURE procPhoneNumberList(IN party_id CHAR(36))
BEGIN
    SELECT p.* FROM Phone_Number p WHERE p.party_id = party_id ORDER BY p.change_datetime;
END$$

DROP PROCEDURE IF EXISTS procPhoneNumberInsert$$
CREATE PROCEDURE procPhoneNumberInsert(IN id CHAR(36), IN party_id CHAR(36), IN status_code VARCHAR(1), IN purpose VARCHAR(20), IN best_start INT, IN best_end INT, IN source VARCHAR(64), IN confidence_level DOUBLE, IN start_date_dy INT, IN start_date_mo INT, IN start_date_yr INT, IN end_date_dy INT, IN end_date_mo INT, IN end_date_yr INT, IN phone_number VARCHAR(32), IN change_user_id VARCHAR(30))
BEGIN
    INSERT INTO Phone_Number (id, party_id, status_code, purpose, best_time_start, best_time_end, source, confidence_level, start_date_dy, start_date_mo, start_date_yr, end_date_dy, end_date_mo, end_date_yr, ph_number, change_datetime, change_user_id)
    VALUES (id, party_id, status_code, purpose, best_start, best_end, source, confidence_level, start_date_dy, start_date_mo, start_date_yr, end_date_dy, end_date_mo, end_date_yr, phone_number, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procPhoneNumberModify$$
CREATE PROCEDURE procPhoneNumberModify(IN id CHAR(36), IN party_id CHAR(36), IN status_code VARCHAR(1), IN purpose VARCHAR(20), IN best_start INT, IN best_end INT, IN source VARCHAR(64), IN confidence_level DOUBLE, IN start_date_dy INT, IN start_date_mo INT, IN start_date_yr INT, IN end_date_dy INT, IN end_date_mo INT, IN end_date_yr INT, IN change_user_id VARCHAR(30), IN change_datetime DATETIME, IN phone_number VARCHAR(32))
BEGIN
    UPDATE Phone_Number t
       SET t.party_id = party_id,
           t.status_code = status_code,
           t.purpose = purpose,
           t.best_time_start = best_start,
           t.best_time_end = best_end,
           t.source = source,
           t.confidence_level = confidence_level,
           t.start_date_dy = start_date_dy,
           t.start_date_mo = start_date_mo,
           t.start_date_yr = start_date_yr,
           t.end_date_dy = end_date_dy,
           t.end_date_mo = end_date_mo,
           t.end_date_yr = end_date_yr,
           t.ph_number = phone_number,
           t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.id = id;
END$$

DROP PROCEDURE IF EXISTS procPhoneNumberRemove$$
CREATE PROCEDURE procPhoneNumberRemove(IN id CHAR(36))
BEGIN
    DELETE FROM Phone_Number WHERE Phone_Number.id = id;
END$$

-- ---------------------------------------------------------------------------------------------
-- Persons (DsPerson "Person"), parties (dsPartyInfo), races, medical ids
-- ---------------------------------------------------------------------------------------------

-- procPersonList: the person with the codes the person screens show (race, ethnicity, education,
-- preferred language as description/code).
DROP PROCEDURE IF EXISTS procPersonList$$
CREATE PROCEDURE procPersonList(IN person_id CHAR(36))
BEGIN
    SELECT p.id, p.is_person, p.system_use_type, p.preferred_locator, p.deleted, p.alt_id, p.visibility,
           p.change_datetime, p.change_user_id, p.person_type, p.deceased, p.deceased_date_dy,
           p.deceased_date_mo, p.deceased_date_yr, p.last_name, p.first_name, p.middle_names,
           p.national_id, p.birthdate_dy, p.birthdate_mo, p.birthdate_yr, p.suffix, p.honorific,
           p.preferred_name, p.gender, p.job_title, p.preferred_language_code, p.organization,
           wl.description, wl.code,
           (SELECT r.race_code FROM Person_Has_Race r WHERE r.person_id = p.id LIMIT 1) AS race_code,
           (SELECT rc.description FROM Person_Has_Race r JOIN Race rc ON rc.code = r.race_code
             WHERE r.person_id = p.id LIMIT 1) AS race_desc,
           (SELECT e.ethnicity_code FROM Person_Has_Ethnicity e WHERE e.person_id = p.id LIMIT 1) AS ethnicity_code,
           (SELECT ec.description FROM Person_Has_Ethnicity e JOIN Ethnicity ec ON ec.code = e.ethnicity_code
             WHERE e.person_id = p.id LIMIT 1) AS ethnicity_desc,
           ed.description AS Education_desc, p.education_level
      FROM Person p
      LEFT JOIN World_Language wl ON wl.code = p.preferred_language_code
      LEFT JOIN Education ed ON ed.code = p.education_level
     WHERE p.id = person_id;
END$$

-- procPersonCreate: the Party and Person rows, the person known to the current facility, and the
-- race and ethnicity given.
DROP PROCEDURE IF EXISTS procPersonCreate$$
CREATE PROCEDURE procPersonCreate(IN id CHAR(36), IN is_person VARCHAR(1), IN system_use_type CHAR(36), IN preferred_locator CHAR(36), IN deleted VARCHAR(1), IN alt_id VARCHAR(20), IN visibility INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN person_type VARCHAR(1), IN deceased_date_dy INT, IN deceased_date_mo INT, IN deceased_date_yr INT, IN deceased VARCHAR(1), IN last_name VARCHAR(50), IN first_name VARCHAR(50), IN middle_names VARCHAR(50), IN national_id VARCHAR(20), IN birthdate_dy INT, IN birthdate_mo INT, IN birthdate_yr INT, IN suffix VARCHAR(10), IN honorific VARCHAR(10), IN preferred_name VARCHAR(20), IN gender VARCHAR(1), IN job_title VARCHAR(64), IN preferred_language_code CHAR(36), IN organization VARCHAR(255), IN facility_id CHAR(36), IN race_code CHAR(36), IN ethnicity_code CHAR(36), IN education_level CHAR(36))
BEGIN
    INSERT INTO Party (id, is_person, system_use_type, party_name, alt_id, visibility, preferred_locator,
                       deleted, entered_on, record_change_datetime, change_datetime, change_user_id)
    VALUES (id, IFNULL(is_person, 'Y'), system_use_type,
            LEFT(IF(last_name IS NULL AND first_name IS NULL, organization,
                    CONCAT_WS(', ', last_name, first_name)), 102),
            alt_id, IFNULL(visibility, 1), preferred_locator, IFNULL(deleted, 'N'), NOW(), NOW(), NOW(), change_user_id);
    IF facility_id IS NOT NULL THEN
        INSERT IGNORE INTO Party_Known_To_Facility (party_id, facility_id, change_datetime, change_user_id)
        VALUES (id, facility_id, NOW(), change_user_id);
    END IF;
    IF race_code IS NOT NULL THEN
        INSERT IGNORE INTO Person_Has_Race (person_id, race_code, change_datetime, change_user_id)
        VALUES (id, race_code, NOW(), change_user_id);
    END IF;
    IF ethnicity_code IS NOT NULL THEN
        INSERT IGNORE INTO Person_Has_Ethnicity (person_id, ethnicity_code, change_datetime, change_user_id)
        VALUES (id, ethnicity_code, NOW(), change_user_id);
    END IF;
    INSERT INTO Person (id, is_person, system_use_type, preferred_locator, deleted, alt_id, visibility,
                        person_type, deceased_date_dy, deceased_date_mo, deceased_date_yr, deceased,
                        last_name, first_name, middle_names, national_id, birthdate_dy, birthdate_mo,
                        birthdate_yr, suffix, honorific, preferred_name, gender, job_title,
                        preferred_language_code, organization, education_level, party_name,
                        entered_on, record_change_datetime, change_datetime, change_user_id)
    VALUES (id, IFNULL(is_person, 'Y'), system_use_type, preferred_locator, IFNULL(deleted, 'N'), alt_id,
            IFNULL(visibility, 1), person_type, deceased_date_dy, deceased_date_mo, deceased_date_yr, deceased,
            last_name, first_name, middle_names, national_id, birthdate_dy, birthdate_mo, birthdate_yr,
            suffix, honorific, preferred_name, gender, job_title, preferred_language_code, organization,
            education_level,
            LEFT(IF(last_name IS NULL AND first_name IS NULL, organization,
                    CONCAT_WS(', ', last_name, first_name)), 102),
            NOW(), NOW(), NOW(), change_user_id);
END$$

-- procPersonModify: the person's columns; race and ethnicity given replace the person's first one.
DROP PROCEDURE IF EXISTS procPersonModify$$
CREATE PROCEDURE procPersonModify(IN id CHAR(36), IN is_person VARCHAR(1), IN system_use_type CHAR(36), IN preferred_locator CHAR(36), IN deleted VARCHAR(1), IN alt_id VARCHAR(20), IN visibility INT, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN person_type VARCHAR(1), IN deceased_date_dy INT, IN deceased_date_mo INT, IN deceased_date_yr INT, IN deceased VARCHAR(1), IN last_name VARCHAR(50), IN first_name VARCHAR(50), IN middle_names VARCHAR(50), IN national_id VARCHAR(9), IN birthdate_dy INT, IN birthdate_mo INT, IN birthdate_yr INT, IN suffix VARCHAR(10), IN honorific VARCHAR(10), IN preferred_name VARCHAR(20), IN gender VARCHAR(1), IN job_title VARCHAR(64), IN preferred_language_code CHAR(36), IN organization VARCHAR(255), IN race_code CHAR(36), IN ethnicity_code CHAR(36), IN education_level CHAR(36))
BEGIN
    UPDATE Party t
       SET t.system_use_type = system_use_type, t.alt_id = alt_id, t.visibility = visibility,
           t.preferred_locator = preferred_locator, t.deleted = IFNULL(deleted, t.deleted),
           t.party_name = LEFT(IF(last_name IS NULL AND first_name IS NULL, organization,
                                  CONCAT_WS(', ', last_name, first_name)), 102),
           t.record_change_datetime = NOW(), t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.id = id;
    IF race_code IS NOT NULL AND NOT EXISTS (SELECT 1 FROM Person_Has_Race r WHERE r.person_id = id AND r.race_code = race_code) THEN
        DELETE FROM Person_Has_Race WHERE Person_Has_Race.person_id = id;
        INSERT INTO Person_Has_Race (person_id, race_code, change_datetime, change_user_id)
        VALUES (id, race_code, NOW(), change_user_id);
    END IF;
    IF ethnicity_code IS NOT NULL AND NOT EXISTS (SELECT 1 FROM Person_Has_Ethnicity e WHERE e.person_id = id AND e.ethnicity_code = ethnicity_code) THEN
        DELETE FROM Person_Has_Ethnicity WHERE Person_Has_Ethnicity.person_id = id;
        INSERT INTO Person_Has_Ethnicity (person_id, ethnicity_code, change_datetime, change_user_id)
        VALUES (id, ethnicity_code, NOW(), change_user_id);
    END IF;
    UPDATE Person t
       SET t.is_person = IFNULL(is_person, t.is_person), t.system_use_type = system_use_type,
           t.preferred_locator = preferred_locator, t.deleted = IFNULL(deleted, t.deleted), t.alt_id = alt_id,
           t.visibility = visibility, t.person_type = person_type, t.deceased_date_dy = deceased_date_dy,
           t.deceased_date_mo = deceased_date_mo, t.deceased_date_yr = deceased_date_yr, t.deceased = deceased,
           t.last_name = last_name, t.first_name = first_name, t.middle_names = middle_names,
           t.national_id = national_id, t.birthdate_dy = birthdate_dy, t.birthdate_mo = birthdate_mo,
           t.birthdate_yr = birthdate_yr, t.suffix = suffix, t.honorific = honorific,
           t.preferred_name = preferred_name, t.gender = gender, t.job_title = job_title,
           t.preferred_language_code = preferred_language_code, t.organization = organization,
           t.education_level = education_level,
           t.party_name = LEFT(IF(last_name IS NULL AND first_name IS NULL, organization,
                                  CONCAT_WS(', ', last_name, first_name)), 102),
           t.record_change_datetime = NOW(), t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.id = id;
END$$

-- procPersonRemove: the person and what hangs on it alone (locators, races, roles, ids).
DROP PROCEDURE IF EXISTS procPersonRemove$$
CREATE PROCEDURE procPersonRemove(IN id CHAR(36))
BEGIN
    DELETE FROM Address WHERE Address.party_id = id;
    DELETE FROM E_mail WHERE E_mail.party_id = id;
    DELETE FROM Phone_Number WHERE Phone_Number.party_id = id;
    DELETE FROM Person_Has_Race WHERE Person_Has_Race.person_id = id;
    DELETE FROM Person_Has_Ethnicity WHERE Person_Has_Ethnicity.person_id = id;
    DELETE FROM Person_Reads_Language WHERE Person_Reads_Language.person_id = id;
    DELETE FROM Person_Assigned_Medical_ID_for_Birth_at_Facility WHERE Person_Assigned_Medical_ID_for_Birth_at_Facility.person_id = id;
    DELETE FROM Contact_Role WHERE Contact_Role.contact_id = id OR Contact_Role.for_party_id = id;
    DELETE FROM Party_Known_To_Facility WHERE Party_Known_To_Facility.party_id = id;
    DELETE FROM Party WHERE Party.id = id;
    DELETE FROM Person WHERE Person.id = id;
END$$

DROP PROCEDURE IF EXISTS procPersonHasRaceSelect$$
CREATE PROCEDURE procPersonHasRaceSelect(IN person_id CHAR(36))
BEGIN
    SELECT r.person_id, r.race_code, r.change_datetime, r.change_user_id, r.ht35_pkey, rc.description
      FROM Person_Has_Race r
      LEFT JOIN Race rc ON rc.code = r.race_code
     WHERE r.person_id = person_id
     ORDER BY rc.list_order, rc.description;
END$$

DROP PROCEDURE IF EXISTS procPersonHasRaceInsert$$
CREATE PROCEDURE procPersonHasRaceInsert(IN person_id CHAR(36), IN race_code CHAR(36), IN change_user_id VARCHAR(30), IN ht35_pkey INT)
BEGIN
    INSERT INTO Person_Has_Race (person_id, race_code, ht35_pkey, change_datetime, change_user_id)
    VALUES (person_id, race_code, ht35_pkey, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procPersonHasRaceUpdate$$
CREATE PROCEDURE procPersonHasRaceUpdate(IN person_id CHAR(36), IN race_code CHAR(36), IN change_user_id VARCHAR(30), IN ht35_pkey INT)
BEGIN
    UPDATE Person_Has_Race t
       SET t.ht35_pkey = ht35_pkey,
           t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.person_id = person_id AND t.race_code = race_code;
END$$

DROP PROCEDURE IF EXISTS procPersonHasRaceDelete$$
CREATE PROCEDURE procPersonHasRaceDelete(IN person_id CHAR(36), IN race_code CHAR(36))
BEGIN
    DELETE FROM Person_Has_Race WHERE Person_Has_Race.person_id = person_id AND Person_Has_Race.race_code = race_code;
END$$

DROP PROCEDURE IF EXISTS procPartySelect$$
CREATE PROCEDURE procPartySelect(IN id CHAR(36))
BEGIN
    SELECT p.id, p.alt_id, p.party_name, p.system_use_type, p.visibility, p.change_datetime, p.change_user_id
      FROM Party p
     WHERE p.id = id;
END$$

-- procPartyInsert: an organisation (party that is not a person), known to the given facility.
DROP PROCEDURE IF EXISTS procPartyInsert$$
CREATE PROCEDURE procPartyInsert(IN id CHAR(36), IN system_use_type CHAR(36), IN alt_id VARCHAR(20), IN visibility INT, IN party_name VARCHAR(102), IN facility_id CHAR(36), IN change_user_id VARCHAR(30))
BEGIN
    IF facility_id IS NOT NULL THEN
        INSERT IGNORE INTO Party_Known_To_Facility (party_id, facility_id, change_datetime, change_user_id)
        VALUES (id, facility_id, NOW(), change_user_id);
    END IF;
    INSERT INTO Party (id, is_person, system_use_type, alt_id, visibility, party_name, deleted, entered_on,
                       record_change_datetime, change_datetime, change_user_id)
    VALUES (id, 'N', system_use_type, alt_id, visibility, party_name, 'N', NOW(), NOW(), NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procPartyUpdate$$
CREATE PROCEDURE procPartyUpdate(IN id CHAR(36), IN system_use_type CHAR(36), IN alt_id VARCHAR(20), IN visibility INT, IN party_name VARCHAR(102), IN change_datetime DATETIME, IN change_user_id VARCHAR(30))
BEGIN
    UPDATE Party t
       SET t.system_use_type = system_use_type, t.alt_id = alt_id, t.visibility = visibility,
           t.party_name = party_name, t.record_change_datetime = NOW(), t.change_datetime = NOW(),
           t.change_user_id = change_user_id
     WHERE t.id = id;
END$$

DROP PROCEDURE IF EXISTS procPartyDelete$$
CREATE PROCEDURE procPartyDelete(IN id CHAR(36))
BEGIN
    DELETE FROM Address WHERE Address.party_id = id;
    DELETE FROM E_mail WHERE E_mail.party_id = id;
    DELETE FROM Phone_Number WHERE Phone_Number.party_id = id;
    DELETE FROM Contact_Role WHERE Contact_Role.contact_id = id OR Contact_Role.for_party_id = id;
    DELETE FROM Party_Known_To_Facility WHERE Party_Known_To_Facility.party_id = id;
    DELETE FROM Party WHERE Party.id = id;
END$$

-- Medical ids (DsMedId "MedicalIds"): a person's id number for a birth at a facility.
DROP PROCEDURE IF EXISTS procMedIdSelect$$
CREATE PROCEDURE procMedIdSelect(IN person_id CHAR(36), IN facility_id CHAR(36), IN birth_id CHAR(36))
BEGIN
    SELECT m.IDNumber AS med_id, m.person_id, m.facility_id, m.birth_id, m.date_assigned,
           m.change_datetime, m.change_user_id, f.party_name AS facility_name
      FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m
      LEFT JOIN Party f ON f.id = m.facility_id
     WHERE m.person_id = person_id
       AND (facility_id IS NULL OR m.facility_id = facility_id)
       AND (birth_id IS NULL OR m.birth_id = birth_id)
     ORDER BY m.date_assigned;
END$$

DROP PROCEDURE IF EXISTS procMedIdCreate$$
CREATE PROCEDURE procMedIdCreate(IN med_id VARCHAR(50), IN person_id CHAR(36), IN birth_id CHAR(36), IN facility_id CHAR(36), IN date_assigned DATETIME, IN change_user_id VARCHAR(30))
BEGIN
    INSERT INTO Person_Assigned_Medical_ID_for_Birth_at_Facility
           (IDNumber, person_id, birth_id, facility_id, date_assigned, change_datetime, change_user_id)
    VALUES (med_id, person_id, birth_id, facility_id, IFNULL(date_assigned, NOW()), NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procMedIdModify$$
CREATE PROCEDURE procMedIdModify(IN med_id VARCHAR(50), IN person_id CHAR(36), IN birth_id CHAR(36), IN facility_id CHAR(36), IN date_assigned DATETIME, IN change_user_id VARCHAR(30), IN change_datetime DATETIME)
BEGIN
    UPDATE Person_Assigned_Medical_ID_for_Birth_at_Facility m
       SET m.IDNumber = med_id, m.date_assigned = date_assigned, m.change_datetime = NOW(),
           m.change_user_id = change_user_id
     WHERE m.person_id = person_id AND m.facility_id <=> facility_id AND m.birth_id <=> birth_id;
END$$

DROP PROCEDURE IF EXISTS procMedIdDelete$$
CREATE PROCEDURE procMedIdDelete(IN person_id CHAR(36), IN birth_id CHAR(36), IN facility_id CHAR(36))
BEGIN
    DELETE m FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m
     WHERE m.person_id = person_id AND m.facility_id <=> facility_id AND m.birth_id <=> birth_id;
END$$

-- procIsDuplicateMedId: retVal 1 when another person (another baby, when is_baby = 'Y') holds the
-- medical id at the facility.
DROP PROCEDURE IF EXISTS procIsDuplicateMedId$$
CREATE PROCEDURE procIsDuplicateMedId(IN person_id CHAR(36), IN facility_id CHAR(36), IN med_id VARCHAR(50), IN is_baby VARCHAR(1), OUT retVal INT)
BEGIN
    SET retVal = IF(EXISTS (SELECT 1
                              FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m
                             WHERE m.IDNumber = med_id
                               AND m.facility_id = facility_id
                               AND m.person_id <> person_id
                               AND (IFNULL(is_baby, 'N') <> 'Y' OR m.person_id IN (SELECT b.id FROM Baby b))), 1, 0);
END$$

-- procIsDupAltId: info describes another party of the same system use type, known to the facility,
-- that has the alternate id; NULL when there is none.
DROP PROCEDURE IF EXISTS procIsDupAltId$$
CREATE PROCEDURE procIsDupAltId(IN sysUseType CHAR(36), IN altId VARCHAR(4000), IN facilityId CHAR(36), IN id CHAR(36), OUT info VARCHAR(1000), IN first_name VARCHAR(4000), IN last_name VARCHAR(4000), IN organization VARCHAR(4000), IN party_name VARCHAR(4000))
BEGIN
    SET info = (SELECT CONCAT('ID ', p.alt_id, ' is already used by ', IFNULL(p.party_name, ''),
                              IF(pe.organization IS NULL OR pe.organization = '', '', CONCAT(' (', pe.organization, ')')))
                  FROM Party p
                  JOIN Party_Known_To_Facility k ON k.party_id = p.id
                  LEFT JOIN Person pe ON pe.id = p.id
                 WHERE p.alt_id = altId
                   AND p.system_use_type <=> NULLIF(sysUseType, '00000000-0000-0000-0000-000000000000')
                   AND (facilityId IS NULL OR k.facility_id = facilityId)
                   AND (id IS NULL OR p.id <> id)
                   AND IFNULL(p.deleted, 'N') <> 'Y'
                 LIMIT 1);
END$$

-- procFriendlyIDNumberSelect: the party's medical ids as one hyphenated text.
DROP PROCEDURE IF EXISTS procFriendlyIDNumberSelect$$
CREATE PROCEDURE procFriendlyIDNumberSelect(IN id CHAR(36))
BEGIN
    SELECT GROUP_CONCAT(m.IDNumber ORDER BY m.date_assigned SEPARATOR '-') AS IDNumberHyphen
      FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m
     WHERE m.person_id = id
    HAVING IDNumberHyphen IS NOT NULL;
END$$

-- ---------------------------------------------------------------------------------------------
-- Contacts (DsContacts) and contact roles
-- ---------------------------------------------------------------------------------------------

-- procContactRolesSelect: the role types for babies ('B', groups 1 to 3) or facilities ('F',
-- group 4 on, and Primary Contact, which Letters needs of a facility, shown in the staff group).
DROP PROCEDURE IF EXISTS procContactRolesSelect$$
CREATE PROCEDURE procContactRolesSelect(IN relation_for VARCHAR(1))
BEGIN
    SELECT t.code, t.alt_code, t.description, t.date_obsoleted, t.visibility, t.list_order,
           CAST(IF(relation_for = 'F', '4', t.relation_used_for) AS UNSIGNED) AS relation_used_for
      FROM Contact_Role_Type t
     WHERE t.date_obsoleted IS NULL
       AND (IFNULL(relation_for, '') NOT IN ('B', 'F')
            OR (relation_for = 'B' AND CAST(t.relation_used_for AS UNSIGNED) BETWEEN 1 AND 3)
            OR (relation_for = 'F' AND (CAST(t.relation_used_for AS UNSIGNED) >= 4
                                        OR t.code = 'CAAABBBB-FA1C-4398-9230-045D3CE59657')))
     ORDER BY t.list_order;
END$$

-- procPrefGroupList: the role types in each preference group (none are defined by the schema).
DROP PROCEDURE IF EXISTS procPrefGroupList$$
CREATE PROCEDURE procPrefGroupList()
BEGIN
    SELECT CAST(NULL AS CHAR(36)) AS group_code, t.code AS contact_role_type
      FROM Contact_Role_Type t
     WHERE 1 = 0;
END$$

-- procContactsSelectForParty: one row per contact role of the party, for display.
DROP PROCEDURE IF EXISTS procContactsSelectForParty$$
CREATE PROCEDURE procContactsSelectForParty(IN for_party_id CHAR(36), IN ShowSystemContacts VARCHAR(1))
BEGIN
    SELECT CONCAT(cr.contact_id, cr.contact_role_type) AS PersonRoleId,
           IFNULL(p.party_name, CONCAT_WS(', ', pe.last_name, pe.first_name)) AS FullName,
           t.description AS Role,
           IF(IFNULL(p.is_person, 'Y') = 'Y', 'Person', 'Organization') AS PersonType,
           cr.role_start, cr.contact_role_type, cr.contact_id AS PersonID, IFNULL(p.is_person, 'Y') AS Is_Person
      FROM Contact_Role cr
      LEFT JOIN Party p ON p.id = cr.contact_id
      LEFT JOIN Person pe ON pe.id = cr.contact_id
      LEFT JOIN Contact_Role_Type t ON t.code = cr.contact_role_type
     WHERE cr.for_party_id = for_party_id
       AND cr.role_end IS NULL
       AND (IFNULL(ShowSystemContacts, 'Y') <> 'N' OR p.system_use_type IS NULL)
     ORDER BY t.list_order, FullName;
END$$

DROP PROCEDURE IF EXISTS procContact_RoleListForParty$$
CREATE PROCEDURE procContact_RoleListForParty(IN for_party_id CHAR(36), OUT RowCount INT, IN ShowSystemContacts VARCHAR(1))
BEGIN
    SELECT cr.contact_id, cr.for_party_id, cr.contact_role_type, cr.role_start, cr.role_end,
           cr.change_datetime, cr.change_user_id, p.system_use_type,
           IFNULL(p.party_name, CONCAT_WS(', ', pe.last_name, pe.first_name)) AS FullName
      FROM Contact_Role cr
      LEFT JOIN Party p ON p.id = cr.contact_id
      LEFT JOIN Person pe ON pe.id = cr.contact_id
     WHERE cr.for_party_id = for_party_id
       AND cr.role_end IS NULL
       AND (IFNULL(ShowSystemContacts, 'Y') <> 'N' OR p.system_use_type IS NULL);
    SET RowCount = FOUND_ROWS();
END$$

-- procContact_RoleCreateForParty: the role; a contact already in the role keeps the role it has.
DROP PROCEDURE IF EXISTS procContact_RoleCreateForParty$$
CREATE PROCEDURE procContact_RoleCreateForParty(IN contact_id CHAR(36), IN for_party_id CHAR(36), IN contact_role_type CHAR(36), IN role_start DATETIME, IN role_end DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), OUT RowCount INT)
BEGIN
    IF NOT EXISTS (SELECT 1 FROM Contact_Role cr
                WHERE cr.contact_id = contact_id AND cr.for_party_id = for_party_id
                  AND cr.contact_role_type = contact_role_type AND cr.role_end IS NULL) THEN
        INSERT INTO Contact_Role (contact_id, for_party_id, contact_role_type, role_start, role_end,
                                  change_datetime, change_user_id)
        VALUES (contact_id, for_party_id, contact_role_type, IFNULL(role_start, NOW()), role_end, NOW(), change_user_id);
    END IF;
    SET RowCount = ROW_COUNT();
END$$

DROP PROCEDURE IF EXISTS procContact_RoleModify$$
CREATE PROCEDURE procContact_RoleModify(IN contact_id CHAR(36), IN for_party_id CHAR(36), IN contact_role_type CHAR(36), IN role_start DATETIME, IN role_end DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), OUT RowCount INT)
BEGIN
    UPDATE Contact_Role cr
       SET cr.role_start = role_start, cr.role_end = role_end, cr.change_datetime = NOW(),
           cr.change_user_id = change_user_id
     WHERE cr.contact_id = contact_id AND cr.for_party_id = for_party_id
       AND cr.contact_role_type = contact_role_type;
    SET RowCount = ROW_COUNT();
END$$

DROP PROCEDURE IF EXISTS procContact_RoleRemove$$
CREATE PROCEDURE procContact_RoleRemove(IN contact_id CHAR(36), IN for_party_id CHAR(36), IN contact_role_type CHAR(36), IN role_start DATETIME, IN role_end DATETIME, IN change_datetime DATETIME, IN change_user_id VARCHAR(30), OUT RowCount INT)
BEGIN
    DELETE cr FROM Contact_Role cr
     WHERE cr.contact_id = contact_id AND cr.for_party_id = for_party_id
       AND cr.contact_role_type = contact_role_type;
    SET RowCount = ROW_COUNT();
END$$

-- procContactRoleBasketInsert: the contact in the role for every baby in the user's basket.
DROP PROCEDURE IF EXISTS procContactRoleBasketInsert$$
CREATE PROCEDURE procContactRoleBasketInsert(IN ht_user_id CHAR(36), IN contact_id CHAR(36), IN contact_role_type CHAR(36), IN change_user_id VARCHAR(30))
BEGIN
    INSERT INTO Contact_Role (contact_id, for_party_id, contact_role_type, role_start, change_datetime, change_user_id)
    SELECT contact_id, bb.baby_id, contact_role_type, NOW(), NOW(), change_user_id
      FROM Baby_Basket bb
     WHERE bb.ht_user_id = ht_user_id
       AND NOT EXISTS (SELECT 1 FROM Contact_Role cr
                        WHERE cr.contact_id = contact_id AND cr.for_party_id = bb.baby_id
                          AND cr.contact_role_type = contact_role_type AND cr.role_end IS NULL);
END$$

-- procGetContact: the party's current contact in the role, and whether it is a person.
DROP PROCEDURE IF EXISTS procGetContact$$
CREATE PROCEDURE procGetContact(IN for_party_id CHAR(36), IN role_id CHAR(36))
BEGIN
    SELECT cr.contact_id, IFNULL(p.is_person, 'Y') AS is_person
      FROM Contact_Role cr
      LEFT JOIN Party p ON p.id = cr.contact_id
     WHERE cr.for_party_id = for_party_id AND cr.contact_role_type = role_id AND cr.role_end IS NULL
     ORDER BY cr.role_start DESC
     LIMIT 1;
END$$

-- procUpdateComputedContacts: the baby's primary contact and primary care provider, kept on
-- Baby_Computed_Data.
DROP PROCEDURE IF EXISTS procUpdateComputedContacts$$
CREATE PROCEDURE procUpdateComputedContacts(IN baby_id CHAR(36), IN PC_id CHAR(36), IN PCP_id CHAR(36))
BEGIN
    INSERT INTO Baby_Computed_Data (baby_id, PC_id, PCP_id, record_change_datetime, change_datetime)
    VALUES (baby_id, PC_id, PCP_id, NOW(), NOW())
    ON DUPLICATE KEY UPDATE PC_id = VALUES(PC_id), PCP_id = VALUES(PCP_id),
                            record_change_datetime = NOW(), change_datetime = NOW();
END$$

-- procGetPersonList: persons (and organisations) known to the facility whose names start with the
-- names given, narrowed by the caller's fragment over id and system_use_type.
DROP PROCEDURE IF EXISTS procGetPersonList$$
CREATE PROCEDURE procGetPersonList(IN facility_id CHAR(36), IN lastName VARCHAR(50), IN firstName VARCHAR(50), IN systemRoleWhereClause VARCHAR(1500), IN criteria VARCHAR(500), IN specialWhereClause VARCHAR(1500))
BEGIN
    SET @ht_f = facility_id;
    SET @ht_l = CONCAT(REPLACE(IFNULL(IF(lastName = '', NULL, lastName), IFNULL(criteria, '')), '''''', ''''), '%');
    SET @ht_n = CONCAT(REPLACE(IFNULL(firstName, ''), '''''', ''''), '%');
    SET @ht_sql = CONCAT(
        'SELECT id, name, last_name, first_name, gender, honorific, city, system_use_type, is_person FROM (',
        'SELECT p.id, p.party_name AS name, pe.last_name, pe.first_name, pe.gender, pe.honorific, ',
        '(SELECT a.city FROM Address a WHERE a.party_id = p.id ORDER BY a.change_datetime DESC LIMIT 1) AS city, ',
        'p.system_use_type, p.is_person, IFNULL(pe.last_name, p.party_name) AS l_name, IFNULL(pe.first_name, '''') AS f_name ',
        'FROM Party p JOIN Party_Known_To_Facility k ON k.party_id = p.id LEFT JOIN Person pe ON pe.id = p.id ',
        'WHERE k.facility_id = ? AND IFNULL(p.deleted, ''N'') <> ''Y'' AND p.id NOT IN (SELECT b.id FROM Baby b)) P ',
        'WHERE l_name LIKE ? AND f_name LIKE ? ',
        IFNULL(systemRoleWhereClause, IFNULL(specialWhereClause, '')),
        ' ORDER BY name');
    PREPARE ht_stmt FROM @ht_sql;
    EXECUTE ht_stmt USING @ht_f, @ht_l, @ht_n;
    DEALLOCATE PREPARE ht_stmt;
END$$

-- procPersonContactInfoSelect: a person's name, latest address (lines joined by an RTF line break
-- when rtf_mode is 'Y', else by CR LF) and latest phone number, for a letter's signature.
DROP PROCEDURE IF EXISTS procPersonContactInfoSelect$$
CREATE PROCEDURE procPersonContactInfoSelect(IN person_id CHAR(36), IN rtf_mode CHAR(1))
BEGIN
    DECLARE sep VARCHAR(10) DEFAULT IF(rtf_mode = 'Y', '\\par ', CONCAT(CHAR(13), CHAR(10)));
    SELECT p.id,
           IFNULL(CONCAT_WS(' ', pe.honorific, pe.first_name, pe.last_name, pe.suffix), p.party_name) AS FullName,
           (SELECT CONCAT_WS(sep, NULLIF(a.line_1, ''), NULLIF(a.line_2, ''), NULLIF(a.line_3, ''),
                             CONCAT_WS(' ', CONCAT(a.city, ','), a.state, a.zip))
              FROM Address a WHERE a.party_id = p.id ORDER BY a.change_datetime DESC LIMIT 1) AS Address,
           (SELECT ph.ph_number FROM Phone_Number ph WHERE ph.party_id = p.id
             ORDER BY ph.change_datetime DESC LIMIT 1) AS Phone
      FROM Party p
      LEFT JOIN Person pe ON pe.id = p.id
     WHERE p.id = person_id;
END$$

DELIMITER ;

-- ---------------------------------------------------------------------------------------------
-- The baby list's display columns, one row per baby (read by procBabyListSelect,
-- procMilestoneListSelect and procMedicalIDBabyLookup). Column names avoid the names the list's
-- where-clause fragments use unqualified (baby_state, tracking_status, birthing_facility_id,
-- medical_id), which must resolve to the baby row.
-- ---------------------------------------------------------------------------------------------
CREATE OR REPLACE VIEW vwBabyListRow AS
SELECT b.id AS baby_id,
       CONCAT(IFNULL(b.last_name, ''), ', ', IFNULL(b.first_name, '')) AS FullName,
       nl.description AS nursery_description,
       ps.label AS stateName,
       es.description AS baby_stageName,
       ts.description AS tracking_status_description,
       bfac.party_name AS birth_facility,
       (SELECT m.IDNumber
          FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m
         WHERE m.person_id = b.id
         ORDER BY (m.facility_id <=> b.birthing_facility_id) DESC, m.date_assigned DESC
         LIMIT 1) AS baby_IDNumber,
       (SELECT GROUP_CONCAT(CONCAT(IFNULL(mc.for_ear, ''), ': ', IFNULL(tr.description, '')) ORDER BY mc.for_ear SEPARATOR ' ')
          FROM Most_Conclusive_Result mc
          JOIN Test t ON t.ID = mc.test_id
          LEFT JOIN Test_Result tr ON tr.code = t.result
         WHERE mc.baby_id = b.id AND mc.date_obsoleted IS NULL
           AND mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643') AS HeadResultIn,
       (SELECT MAX(mc.date_determined_on) FROM Most_Conclusive_Result mc
         WHERE mc.baby_id = b.id AND mc.date_obsoleted IS NULL
           AND mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59643') AS InDate,
       (SELECT GROUP_CONCAT(CONCAT(IFNULL(mc.for_ear, ''), ': ', IFNULL(tr.description, '')) ORDER BY mc.for_ear SEPARATOR ' ')
          FROM Most_Conclusive_Result mc
          JOIN Test t ON t.ID = mc.test_id
          LEFT JOIN Test_Result tr ON tr.code = t.result
         WHERE mc.baby_id = b.id AND mc.date_obsoleted IS NULL
           AND mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59652') AS HeadResultOut,
       (SELECT MAX(mc.date_determined_on) FROM Most_Conclusive_Result mc
         WHERE mc.baby_id = b.id AND mc.date_obsoleted IS NULL
           AND mc.for_stage_code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59652') AS OutDate,
       (SELECT p.party_name
          FROM Contact_Role cr JOIN Party p ON p.id = cr.contact_id
         WHERE cr.for_party_id = b.id AND cr.role_end IS NULL
           AND cr.contact_role_type = 'CAAABBBB-FA1C-4398-9230-045D3CE59645'
         ORDER BY cr.role_start DESC LIMIT 1) AS Doctor,
       IFNULL(b.entered_on, pa.entered_on) AS baby_entered_on,
       (SELECT f.party_name
          FROM Transfer tf JOIN Party f ON f.id = tf.from_facility
         WHERE tf.baby_id = b.id
         ORDER BY tf.transfered_date DESC LIMIT 1) AS SourceFacilityName,
       rfac.party_name AS responsible_facility_name
  FROM Baby b
  LEFT JOIN Party pa ON pa.id = b.id
  LEFT JOIN Nursery_Level nl ON nl.code = b.nursery_level_code
  LEFT JOIN Protocol_State ps ON ps.code = b.baby_state
  LEFT JOIN EHDI_Stage es ON es.code = b.baby_ehdi_stage
  LEFT JOIN Tracking_Status ts ON ts.code = b.tracking_status
  LEFT JOIN Party bfac ON bfac.id = b.birthing_facility_id
  LEFT JOIN Party rfac ON rfac.id = b.responsible_facility;

DELIMITER $$

-- ---------------------------------------------------------------------------------------------
-- The baby record (DsBabyDetail "procBabyDetailSelect")
-- ---------------------------------------------------------------------------------------------

-- procBabyDetailSelect: the baby (its medical id at the birth facility, the others as med_id_info),
-- then its notes as the second result (the client names it procPropertySelect).
DROP PROCEDURE IF EXISTS procBabyDetailSelect$$
CREATE PROCEDURE procBabyDetailSelect(IN babyId CHAR(36), IN facility_id CHAR(36), IN user_id CHAR(36))
BEGIN
    SELECT b.id, b.nursery_level_code, b.total_days_in_any_nicu, b.current_location,
           b.parent_screening_consent, b.parent_data_sharing_consent, b.baby_state, b.responsible_facility,
           b.protocol_used AS protocol_id, b.last_name, b.first_name, b.middle_names, b.deceased, b.gender,
           L.baby_IDNumber AS IDNumber, b.birth_datetime, b.gestation_period, b.brn, b.weight, b.multiple,
           b.birth_order, b.birthing_facility_id, b.change_datetime, b.change_user_id,
           b.responsible_facility AS facility_id, b.baby_ehdi_stage, b.tracking_status,
           b.tstatus_change_datetime,
           (SELECT GROUP_CONCAT(CONCAT(m.IDNumber, ' (', IFNULL(f.party_name, '?'), ')') SEPARATOR ', ')
              FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m
              LEFT JOIN Party f ON f.id = m.facility_id
             WHERE m.person_id = b.id AND NOT (m.IDNumber <=> L.baby_IDNumber)) AS med_id_info,
           b.deceased_date_dy, b.deceased_date_mo, b.deceased_date_yr,
           L.nursery_description AS nursery_desc, L.Doctor AS PCP_FullName,
           (SELECT cr.contact_id FROM Contact_Role cr
             WHERE cr.for_party_id = b.id AND cr.role_end IS NULL
               AND cr.contact_role_type = 'CAAABBBB-FA1C-4398-9230-045D3CE59645'
             ORDER BY cr.role_start DESC LIMIT 1) AS PCP_ID
      FROM Baby b
      JOIN vwBabyListRow L ON L.baby_id = b.id
     WHERE b.id = babyId;

    SELECT pr.id, pr.obj_id, pr.for_party_id, pr.obj_type, pr.property_name, pr.value, pr.date_created,
           pr.change_datetime, pr.change_nbr, pr.change_user_id, pr.obj_property_name_code,
           opn.description AS obj_property_description
      FROM Property pr
      LEFT JOIN Object_Property_Name opn ON opn.code = pr.obj_property_name_code
     WHERE pr.obj_id = babyId
       AND pr.obj_type = '12121212-FA1C-4398-9230-045D3CE59602'
     ORDER BY pr.date_created DESC;
END$$

-- procBabyDetailInsert: the Party and Baby rows, the baby known to its facility, and its medical
-- id at the birth facility (the owning facility when no birth facility is given).
DROP PROCEDURE IF EXISTS procBabyDetailInsert$$
CREATE PROCEDURE procBabyDetailInsert(IN id CHAR(36), IN last_name VARCHAR(50), IN first_name VARCHAR(50), IN middle_names VARCHAR(50), IN birth_datetime DATETIME, IN IDNumber VARCHAR(40), IN baby_state CHAR(36), IN facility_id CHAR(36), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN protocol_id CHAR(36), IN nursery_level_code CHAR(36), IN total_days_in_any_nicu INT, IN current_location VARCHAR(64), IN parent_screening_consent VARCHAR(1), IN parent_data_sharing_consent VARCHAR(1), IN deceased VARCHAR(1), IN gender VARCHAR(1), IN gestation_period INT, IN brn VARCHAR(20), IN weight INT, IN multiple VARCHAR(1), IN birth_order INT, IN birthing_facility_id CHAR(36), IN baby_ehdi_stage CHAR(36), IN tracking_status CHAR(36), IN tstatus_change_datetime DATETIME, IN deceased_date_dy INT, IN deceased_date_mo INT, IN deceased_date_yr INT)
BEGIN
    INSERT INTO Party (id, is_person, party_name, visibility, deleted, entered_on, record_change_datetime,
                       change_datetime, change_user_id)
    VALUES (id, 'Y', LEFT(CONCAT_WS(', ', last_name, first_name), 102), 1, 'N', NOW(), NOW(), NOW(), change_user_id);
    IF facility_id IS NOT NULL THEN
        INSERT IGNORE INTO Party_Known_To_Facility (party_id, facility_id, change_datetime, change_user_id)
        VALUES (id, facility_id, NOW(), change_user_id);
    END IF;
    IF IFNULL(IDNumber, '') <> '' THEN
        INSERT INTO Person_Assigned_Medical_ID_for_Birth_at_Facility
               (person_id, birth_id, facility_id, date_assigned, IDNumber, change_datetime, change_user_id)
        VALUES (id, id, IFNULL(birthing_facility_id, facility_id), NOW(), IDNumber, NOW(), change_user_id);
    END IF;
    INSERT INTO Baby (id, is_person, party_name, visibility, deleted, last_name, first_name, middle_names,
                      birth_datetime, baby_state, responsible_facility, protocol_used, nursery_level_code,
                      total_days_in_any_nicu, current_location, parent_screening_consent,
                      parent_data_sharing_consent, deceased, gender, gestation_period, brn, weight, multiple,
                      birth_order, birthing_facility_id, baby_ehdi_stage, tracking_status,
                      tstatus_change_datetime, deceased_date_dy, deceased_date_mo, deceased_date_yr,
                      entered_on, record_change_datetime, change_datetime, change_user_id)
    VALUES (id, 'Y', LEFT(CONCAT_WS(', ', last_name, first_name), 102), 1, 'N', last_name, first_name,
            middle_names, birth_datetime, baby_state, facility_id, protocol_id, nursery_level_code,
            total_days_in_any_nicu, current_location, parent_screening_consent, parent_data_sharing_consent,
            IFNULL(deceased, 'N'), gender, gestation_period, brn, weight, multiple, birth_order,
            birthing_facility_id, baby_ehdi_stage, tracking_status, IFNULL(tstatus_change_datetime, NOW()),
            deceased_date_dy, deceased_date_mo, deceased_date_yr, NOW(), NOW(), NOW(), change_user_id);
END$$

-- procBabyDetailUpdate: the baby's columns; the medical id follows a change of birth facility.
DROP PROCEDURE IF EXISTS procBabyDetailUpdate$$
CREATE PROCEDURE procBabyDetailUpdate(IN id CHAR(36), IN last_name VARCHAR(50), IN first_name VARCHAR(50), IN middle_names VARCHAR(50), IN birth_datetime DATETIME, IN IDNumber VARCHAR(40), IN resp_facility_id CHAR(36), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN protocol_id CHAR(36), IN nursery_level_code CHAR(36), IN total_days_in_any_nicu INT, IN current_location VARCHAR(64), IN parent_screening_consent VARCHAR(1), IN parent_data_sharing_consent VARCHAR(1), IN deceased VARCHAR(1), IN gender VARCHAR(1), IN gestation_period INT, IN brn VARCHAR(20), IN weight INT, IN multiple VARCHAR(1), IN birth_order INT, IN birthing_facility_id CHAR(36), IN baby_ehdi_stage CHAR(36), IN orig_birthing_facility_id CHAR(36), IN deceased_date_dy INT, IN deceased_date_mo INT, IN deceased_date_yr INT, IN centralized_db VARCHAR(1))
BEGIN
    DECLARE med_facility CHAR(36);
    DECLARE orig_facility CHAR(36);
    SET med_facility = IFNULL(birthing_facility_id, resp_facility_id);
    SET orig_facility = IFNULL(orig_birthing_facility_id, (SELECT b.responsible_facility FROM Baby b WHERE b.id = id));
    IF NOT (med_facility <=> orig_facility) THEN
        DELETE m FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m
         WHERE m.person_id = id AND m.facility_id = med_facility;
        UPDATE Person_Assigned_Medical_ID_for_Birth_at_Facility m
           SET m.facility_id = med_facility, m.change_datetime = NOW(), m.change_user_id = change_user_id
         WHERE m.person_id = id AND m.facility_id <=> orig_facility;
    END IF;
    IF IFNULL(IDNumber, '') = '' THEN
        DELETE m FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m
         WHERE m.person_id = id AND m.facility_id <=> med_facility;
    ELSEIF EXISTS (SELECT 1 FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m
                    WHERE m.person_id = id AND m.facility_id <=> med_facility) THEN
        UPDATE Person_Assigned_Medical_ID_for_Birth_at_Facility m
           SET m.IDNumber = IDNumber, m.change_datetime = NOW(), m.change_user_id = change_user_id
         WHERE m.person_id = id AND m.facility_id <=> med_facility AND NOT (m.IDNumber <=> IDNumber);
    ELSE
        INSERT INTO Person_Assigned_Medical_ID_for_Birth_at_Facility
               (person_id, birth_id, facility_id, date_assigned, IDNumber, change_datetime, change_user_id)
        VALUES (id, id, med_facility, NOW(), IDNumber, NOW(), change_user_id);
    END IF;
    UPDATE Party t
       SET t.party_name = LEFT(CONCAT_WS(', ', last_name, first_name), 102), t.record_change_datetime = NOW(),
           t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.id = id;
    UPDATE Baby t
       SET t.last_name = last_name, t.first_name = first_name, t.middle_names = middle_names,
           t.party_name = LEFT(CONCAT_WS(', ', last_name, first_name), 102),
           t.birth_datetime = birth_datetime, t.responsible_facility = IFNULL(resp_facility_id, t.responsible_facility),
           t.protocol_used = IFNULL(protocol_id, t.protocol_used), t.nursery_level_code = nursery_level_code,
           t.total_days_in_any_nicu = total_days_in_any_nicu, t.current_location = current_location,
           t.parent_screening_consent = parent_screening_consent,
           t.parent_data_sharing_consent = parent_data_sharing_consent, t.deceased = deceased,
           t.gender = gender, t.gestation_period = gestation_period, t.brn = brn, t.weight = weight,
           t.multiple = multiple, t.birth_order = birth_order, t.birthing_facility_id = birthing_facility_id,
           t.baby_ehdi_stage = IFNULL(baby_ehdi_stage, t.baby_ehdi_stage),
           t.deceased_date_dy = deceased_date_dy, t.deceased_date_mo = deceased_date_mo,
           t.deceased_date_yr = deceased_date_yr,
           t.record_change_datetime = NOW(), t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.id = id;
END$$

-- procBabyDelete: the baby and everything recorded for it.
DROP PROCEDURE IF EXISTS procBabyDelete$$
CREATE PROCEDURE procBabyDelete(IN baby_id CHAR(36))
BEGIN
    DELETE ft FROM Frequency_Measurement ft JOIN Test t ON t.ID = ft.test_id JOIN Event e ON e.id = t.event_id
     WHERE e.baby_id = baby_id;
    DELETE t FROM Test t JOIN Event e ON e.id = t.event_id WHERE e.baby_id = baby_id;
    DELETE FROM Event WHERE Event.baby_id = baby_id;
    DELETE ac FROM Audiogram_Consists_Of_Tests ac JOIN Audiogram a ON a.id = ac.audiogram_id WHERE a.baby_id = baby_id;
    DELETE FROM Audiogram WHERE Audiogram.baby_id = baby_id;
    DELETE FROM Amplification WHERE Amplification.baby_id = baby_id;
    DELETE FROM Baby_Classification WHERE Baby_Classification.baby_id = baby_id;
    DELETE FROM Enrollment WHERE Enrollment.baby_id = baby_id;
    DELETE FROM Hearing_Disposition WHERE Hearing_Disposition.baby_id = baby_id;
    DELETE FROM Insurance_Policy WHERE Insurance_Policy.baby_id = baby_id;
    DELETE FROM Letter_Copy WHERE Letter_Copy.baby_id = baby_id;
    DELETE FROM Most_Conclusive_Result WHERE Most_Conclusive_Result.baby_id = baby_id;
    DELETE FROM Recommended_Action WHERE Recommended_Action.baby_id = baby_id;
    DELETE rr FROM Risk_Indicator_Result rr JOIN Risk_Indicators ri ON ri.id = rr.indicators_id WHERE ri.baby_id = baby_id;
    DELETE FROM Risk_Indicators WHERE Risk_Indicators.baby_id = baby_id;
    DELETE FROM State_History_Record WHERE State_History_Record.baby_id = baby_id;
    DELETE FROM Tracking_Status_History_Record WHERE Tracking_Status_History_Record.baby_id = baby_id;
    DELETE FROM Transfer WHERE Transfer.baby_id = baby_id;
    DELETE FROM Baby_Basket WHERE Baby_Basket.baby_id = baby_id;
    DELETE FROM Baby_Computed_Data WHERE Baby_Computed_Data.baby_id = baby_id;
    DELETE FROM Property WHERE Property.obj_id = baby_id OR Property.for_party_id = baby_id;
    DELETE FROM Person_Has_Race WHERE Person_Has_Race.person_id = baby_id;
    DELETE FROM Person_Has_Ethnicity WHERE Person_Has_Ethnicity.person_id = baby_id;
    DELETE FROM Person_Assigned_Medical_ID_for_Birth_at_Facility WHERE Person_Assigned_Medical_ID_for_Birth_at_Facility.person_id = baby_id;
    DELETE FROM Contact_Role WHERE Contact_Role.for_party_id = baby_id;
    DELETE FROM Address WHERE Address.party_id = baby_id;
    DELETE FROM Phone_Number WHERE Phone_Number.party_id = baby_id;
    DELETE FROM E_mail WHERE E_mail.party_id = baby_id;
    DELETE FROM Party_Known_To_Facility WHERE Party_Known_To_Facility.party_id = baby_id;
    DELETE FROM Party WHERE Party.id = baby_id;
    DELETE FROM Baby WHERE Baby.id = baby_id;
END$$

-- procIsBabyDeceased: 'Y' when the baby is marked deceased.
DROP PROCEDURE IF EXISTS procIsBabyDeceased$$
CREATE PROCEDURE procIsBabyDeceased(IN baby_id CHAR(36), OUT isDeceased CHAR(1))
BEGIN
    SET isDeceased = IFNULL((SELECT IF(b.deceased = 'Y', 'Y', 'N') FROM Baby b WHERE b.id = baby_id), 'N');
END$$

-- procUpdateRecordChangeDate: marks the record changed now (the merge picks changed records up).
DROP PROCEDURE IF EXISTS procUpdateRecordChangeDate$$
CREATE PROCEDURE procUpdateRecordChangeDate(IN ID CHAR(36), IN merge_view INT)
BEGIN
    UPDATE Party p SET p.record_change_datetime = NOW() WHERE p.id = ID;
    UPDATE Baby b SET b.record_change_datetime = NOW() WHERE b.id = ID;
END$$

-- procLogUserView: one View_Log row for the user's look at a part of the baby's record.
DROP PROCEDURE IF EXISTS procLogUserView$$
CREATE PROCEDURE procLogUserView(IN party_id CHAR(36), IN record_area VARCHAR(100), IN view_user_id VARCHAR(30))
BEGIN
    INSERT INTO View_Log (ht_user_id, baby_id, view_datetime, view_description)
    VALUES ((SELECT u.id FROM HT_User u WHERE u.username = view_user_id LIMIT 1), party_id, NOW(), record_area);
END$$

-- procAdvancedInfoSelectForParty: facts about the record for the "advanced details" window
-- (info_value, info_date).
DROP PROCEDURE IF EXISTS procAdvancedInfoSelectForParty$$
CREATE PROCEDURE procAdvancedInfoSelectForParty(IN party_id CHAR(36), IN user_id CHAR(36))
BEGIN
    SELECT x.info_value, x.info_date
      FROM (SELECT 1 AS n, CONCAT('Record ID: ', p.id) AS info_value, NULL AS info_date FROM Party p WHERE p.id = party_id
            UNION ALL
            SELECT 2, 'Entered on', p.entered_on FROM Party p WHERE p.id = party_id
            UNION ALL
            SELECT 3, CONCAT('Last changed by ', IFNULL(p.change_user_id, '?')), p.change_datetime FROM Party p WHERE p.id = party_id
            UNION ALL
            SELECT 4, CONCAT('Record changed'), p.record_change_datetime FROM Party p WHERE p.id = party_id AND p.record_change_datetime IS NOT NULL
            UNION ALL
            SELECT 5, CONCAT('Known to ', f.party_name), k.change_datetime
              FROM Party_Known_To_Facility k JOIN Party f ON f.id = k.facility_id WHERE k.party_id = party_id
            UNION ALL
            SELECT 6, CONCAT('Transferred from ', IFNULL(ff.party_name, '?'), ' to ', IFNULL(tf.party_name, '(out of system)')), t.transfered_date
              FROM Transfer t LEFT JOIN Party ff ON ff.id = t.from_facility LEFT JOIN Party tf ON tf.id = t.to_facility
             WHERE t.baby_id = party_id) x
     ORDER BY x.n, x.info_date;
END$$

-- ---------------------------------------------------------------------------------------------
-- The baby list (DacBabyList, BLBabyList)
-- ---------------------------------------------------------------------------------------------

-- procBabyStateWhereClauseBuilder: the where fragment selecting babies in the state or any state
-- below it in the state tree; empty for the root ("All Children").
DROP PROCEDURE IF EXISTS procBabyStateWhereClauseBuilder$$
CREATE PROCEDURE procBabyStateWhereClauseBuilder(IN stateCode CHAR(36), OUT babyStateWhereClause VARCHAR(1500))
BEGIN
    IF stateCode IS NULL OR NOT EXISTS (SELECT 1 FROM Protocol_State s WHERE s.code = stateCode AND s.parent_state_code IS NOT NULL) THEN
        SET babyStateWhereClause = '';
    ELSE
        SET babyStateWhereClause = (
            WITH RECURSIVE sub (code) AS (
                SELECT s.code FROM Protocol_State s WHERE s.code = stateCode
                UNION
                SELECT c.code FROM Protocol_State c JOIN sub ON c.parent_state_code = sub.code)
            SELECT CONCAT(' AND baby_state IN (', GROUP_CONCAT(CONCAT('''', sub.code, '''') ORDER BY sub.code SEPARATOR ','), ')')
              FROM sub);
    END IF;
END$$

-- procBabyCountForFacility: how many babies the facility (or facility group) holds, or has
-- transferred out when transfer_list is 'Y'.
DROP PROCEDURE IF EXISTS procBabyCountForFacility$$
CREATE PROCEDURE procBabyCountForFacility(IN facility_id CHAR(36), IN transfer_list CHAR(1), IN facility_group CHAR(1))
BEGIN
    SELECT COUNT(*)
      FROM Baby BF
     WHERE (IFNULL(transfer_list, 'N') <> 'Y'
            AND (BF.responsible_facility = facility_id
                 OR (facility_group = 'Y' AND BF.responsible_facility IN
                        (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = facility_id))))
        OR (transfer_list = 'Y'
            AND ((BF.tracking_status = 'AD105D1A-B10F-ACE0-0000-000000000003'
                  AND (BF.responsible_facility = facility_id
                       OR BF.responsible_facility IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = facility_id)))
                 OR (BF.id IN (SELECT t.baby_id FROM Transfer t
                                WHERE t.from_facility = facility_id
                                   OR t.from_facility IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = facility_id))
                     AND NOT (BF.responsible_facility <=> facility_id)
                     AND BF.responsible_facility NOT IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = facility_id))));
END$$

-- procBabyListSelect: the babies of the facility (or group, or transferred out of it), born (or
-- changed, date_filter_type 1) between the dates, with the caller's where fragments over the baby
-- (BF), its medical id (MEDI) and the baby's unqualified state/tracking/birth-facility columns.
-- record_filter_type: 1 probable duplicates (same last name and birth date), 2 duplicate medical
-- ids, 3 lost to follow-up with a hearing disposition, 4 lost to follow-up. appt_days_behind/ahead
-- keep babies with an event in that window around today; next_ra is the first such event.
DROP PROCEDURE IF EXISTS procBabyListSelect$$
CREATE PROCEDURE procBabyListSelect(IN facility_id CHAR(36), IN start_date DATETIME, IN end_date DATETIME,
    IN facility_group CHAR(1), IN whereClause VARCHAR(3000), IN babyStateWhereClause VARCHAR(1500),
    IN transfer_list CHAR(1), IN appt_days_ahead INT, IN appt_days_behind INT, IN record_filter_type INT,
    IN date_filter_type INT, IN ht4 INT)
BEGIN
    DECLARE date_col VARCHAR(40) DEFAULT IF(date_filter_type = 1, 'BF.record_change_datetime', 'BF.birth_datetime');
    DECLARE appt BOOLEAN DEFAULT (appt_days_ahead IS NOT NULL OR appt_days_behind IS NOT NULL);
    SET @ht_f = facility_id, @ht_s = start_date, @ht_e = end_date,
        @ht_from = DATE_SUB(CURDATE(), INTERVAL IFNULL(appt_days_behind, 0) DAY),
        @ht_to = DATE_ADD(CURDATE(), INTERVAL IFNULL(appt_days_ahead, 0) + 1 DAY);
    SET @ht_sql = CONCAT(
        'SELECT BF.id, BF.nursery_level_code, L.nursery_description AS description, L.FullName, ',
        'BF.gender, BF.birth_datetime, BF.birthing_facility_id, MEDI.IDNumber, ',
        'L.stateName, BF.baby_state AS stateCode, L.baby_stageName, BF.baby_ehdi_stage AS baby_stageCode, ',
        'L.tracking_status_description AS tracking_status, BF.tracking_status AS tsc, BF.protocol_used, ',
        'L.birth_facility, BF.responsible_facility, L.HeadResultIn, L.InDate, L.HeadResultOut, L.OutDate, L.Doctor, ',
        'L.baby_entered_on AS entered_on, L.SourceFacilityName, ',
        IF(appt, '(SELECT MIN(e.event_date) FROM Event e WHERE e.baby_id = BF.id AND e.event_date >= ? AND e.event_date < ?)',
                 'CAST(NULL AS DATETIME)'), ' AS next_ra ',
        'FROM Baby BF JOIN vwBabyListRow L ON L.baby_id = BF.id ',
        'LEFT JOIN Person_Assigned_Medical_ID_for_Birth_at_Facility MEDI ON MEDI.person_id = BF.id ',
        'AND MEDI.IDNumber <=> L.baby_IDNumber AND MEDI.facility_id <=> (SELECT m2.facility_id FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m2 ',
        'WHERE m2.person_id = BF.id AND m2.IDNumber <=> L.baby_IDNumber LIMIT 1) ',
        'WHERE ',
        IF(transfer_list = 'Y',
           CONCAT('((BF.tracking_status = ''AD105D1A-B10F-ACE0-0000-000000000003'' AND (BF.responsible_facility = ? OR BF.responsible_facility IN ',
                  '(SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = ?))) ',
                  'OR (BF.id IN (SELECT t.baby_id FROM Transfer t WHERE t.from_facility = ? OR t.from_facility IN ',
                  '(SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = ?)) ',
                  'AND NOT (BF.responsible_facility <=> ?) AND BF.responsible_facility NOT IN ',
                  '(SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = ?)))'),
           IF(facility_group = 'Y',
              '(BF.responsible_facility = ? OR BF.responsible_facility IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = ?))',
              '(BF.responsible_facility = ? OR ? IS NULL)')),
        ' AND (? IS NULL OR ', date_col, ' >= ?) AND (? IS NULL OR ', date_col, ' <= ?)',
        CASE record_filter_type
            WHEN 1 THEN ' AND EXISTS (SELECT 1 FROM Baby d WHERE d.id <> BF.id AND d.last_name = BF.last_name AND DATE(d.birth_datetime) = DATE(BF.birth_datetime))'
            WHEN 2 THEN ' AND EXISTS (SELECT 1 FROM Person_Assigned_Medical_ID_for_Birth_at_Facility d WHERE d.person_id <> BF.id AND d.IDNumber = MEDI.IDNumber)'
            WHEN 3 THEN ' AND BF.tracking_status = ''AD105D1A-B10F-ACE0-0000-000000000005'' AND EXISTS (SELECT 1 FROM Hearing_Disposition d WHERE d.baby_id = BF.id)'
            WHEN 4 THEN ' AND BF.tracking_status = ''AD105D1A-B10F-ACE0-0000-000000000005'''
            ELSE '' END,
        IF(appt, ' AND EXISTS (SELECT 1 FROM Event e WHERE e.baby_id = BF.id AND e.event_date >= ? AND e.event_date < ?)', ''),
        ' ', IFNULL(whereClause, ''), ' ', IFNULL(babyStateWhereClause, ''),
        ' ORDER BY L.FullName, BF.birth_datetime');
    PREPARE ht_stmt FROM @ht_sql;
    IF transfer_list = 'Y' THEN
        IF appt THEN
            EXECUTE ht_stmt USING @ht_from, @ht_to, @ht_f, @ht_f, @ht_f, @ht_f, @ht_f, @ht_f, @ht_s, @ht_s, @ht_e, @ht_e, @ht_from, @ht_to;
        ELSE
            EXECUTE ht_stmt USING @ht_f, @ht_f, @ht_f, @ht_f, @ht_f, @ht_f, @ht_s, @ht_s, @ht_e, @ht_e;
        END IF;
    ELSE
        IF appt THEN
            EXECUTE ht_stmt USING @ht_from, @ht_to, @ht_f, @ht_f, @ht_s, @ht_s, @ht_e, @ht_e, @ht_from, @ht_to;
        ELSE
            EXECUTE ht_stmt USING @ht_f, @ht_f, @ht_s, @ht_s, @ht_e, @ht_e;
        END IF;
    END IF;
    DEALLOCATE PREPARE ht_stmt;
END$$

-- procMilestoneListSelect: the babies known to the facility with the milestone each stands at:
-- 1 screening (first screening event) by milestone1_age months, 2 hearing identified (first confirmed
-- disposition) by milestone2_age, 3 enrolled in early intervention by milestone3_age. The
-- caller's fragment reads vwBabyFullForFacility (id, facility_id, birth_datetime,
-- record_change_datetime, medical_id) and the baby as BF; only_milestone keeps one milestone.
DROP PROCEDURE IF EXISTS procMilestoneListSelect$$
CREATE PROCEDURE procMilestoneListSelect(IN known_to_facility_id CHAR(36), IN whereClause VARCHAR(3000),
    IN milestone1_age INT, IN milestone2_age INT, IN milestone3_age INT, IN only_milestone INT)
BEGIN
    SET @ht_m1 = IFNULL(milestone1_age, 1), @ht_m2 = IFNULL(milestone2_age, 3), @ht_m3 = IFNULL(milestone3_age, 6),
        @ht_only = only_milestone;
    SET @ht_sql = CONCAT(
        'SELECT X.*, CASE WHEN X.actual IS NOT NULL AND X.actual <= X.target THEN ''Met'' ',
        'WHEN X.actual IS NOT NULL THEN ''Late'' WHEN X.target < NOW() THEN ''Overdue'' ELSE ''Due'' END AS Milestone_Status ',
        'FROM (SELECT M.*, CASE M.milestone WHEN 1 THEN DATE_ADD(M.birth_datetime, INTERVAL ? MONTH) ',
        'WHEN 2 THEN DATE_ADD(M.birth_datetime, INTERVAL ? MONTH) ELSE DATE_ADD(M.birth_datetime, INTERVAL ? MONTH) END AS target, ',
        'CASE M.milestone WHEN 1 THEN (SELECT MIN(e.event_date) FROM Event e WHERE e.baby_id = M.id AND e.event_type = ''S'') ',
        'WHEN 2 THEN (SELECT MIN(h.date_confirmed) FROM Hearing_Disposition h WHERE h.baby_id = M.id) ',
        'ELSE (SELECT MIN(n.date_enrolled) FROM Enrollment n WHERE n.baby_id = M.id) END AS actual ',
        'FROM (SELECT BF.id, L.FullName, vwBabyFullForFacility.medical_id AS IDNumber, BF.birth_datetime, L.HeadResultIn, L.InDate, ',
        'L.HeadResultOut, L.OutDate, L.stateName, BF.gender, L.nursery_description AS description, L.birth_facility, ',
        'L.tracking_status_description AS tracking_status, L.Doctor, L.baby_entered_on AS entered_on, L.SourceFacilityName, ',
        'BF.nursery_level_code, BF.baby_ehdi_stage AS baby_stageCode, BF.birthing_facility_id, BF.baby_state AS stateCode, ',
        'BF.tracking_status AS tsc, BF.protocol_used, BF.responsible_facility, L.baby_stageName, ',
        'vwBabyFullForFacility.facility_id AS g_or_f_ID, ',
        'CASE WHEN NOT EXISTS (SELECT 1 FROM Event e WHERE e.baby_id = BF.id AND e.event_type = ''S'') THEN 1 ',
        'WHEN NOT EXISTS (SELECT 1 FROM Hearing_Disposition h WHERE h.baby_id = BF.id AND h.date_confirmed IS NOT NULL) THEN 2 ELSE 3 END AS milestone ',
        'FROM (SELECT k.party_id AS id, k.facility_id, b.birth_datetime, b.record_change_datetime, ',
        '(SELECT m.IDNumber FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m WHERE m.person_id = b.id ',
        'ORDER BY (m.facility_id <=> b.birthing_facility_id) DESC LIMIT 1) AS medical_id ',
        'FROM Party_Known_To_Facility k JOIN Baby b ON b.id = k.party_id WHERE k.facility_id = ?) vwBabyFullForFacility ',
        'JOIN Baby BF ON BF.id = vwBabyFullForFacility.id JOIN vwBabyListRow L ON L.baby_id = BF.id ',
        'WHERE ', IF(IFNULL(TRIM(whereClause), '') = '', '1 = 1', whereClause),
        ') M) X WHERE (? IS NULL OR X.milestone = ?) ORDER BY X.milestone, X.FullName');
    SET @ht_f = known_to_facility_id;
    PREPARE ht_stmt FROM @ht_sql;
    EXECUTE ht_stmt USING @ht_m1, @ht_m2, @ht_m3, @ht_f, @ht_only, @ht_only;
    DEALLOCATE PREPARE ht_stmt;
END$$

-- procMedicalIDBabyLookup: babies known to the facility whose medical id contains the text.
DROP PROCEDURE IF EXISTS procMedicalIDBabyLookup$$
CREATE PROCEDURE procMedicalIDBabyLookup(IN facility_id CHAR(36), IN IDNumber VARCHAR(50))
BEGIN
    SELECT DISTINCT b.id, L.FullName, m.IDNumber, b.birth_datetime, L.stateName, L.tracking_status_description AS tracking_status,
           L.responsible_facility_name AS responsible_facility
      FROM Baby b
      JOIN vwBabyListRow L ON L.baby_id = b.id
      JOIN Person_Assigned_Medical_ID_for_Birth_at_Facility m ON m.person_id = b.id
     WHERE m.IDNumber LIKE CONCAT('%', IDNumber, '%')
       AND (b.responsible_facility = facility_id
            OR b.id IN (SELECT k.party_id FROM Party_Known_To_Facility k WHERE k.facility_id = facility_id)
            OR b.responsible_facility IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = facility_id))
     ORDER BY L.FullName;
END$$

-- procBabyAddSelectFacility: the facilities shown in lists that a baby can be born at or belong to.
DROP PROCEDURE IF EXISTS procBabyAddSelectFacility$$
CREATE PROCEDURE procBabyAddSelectFacility()
BEGIN
    SELECT f.id, f.party_name
      FROM Facility f
     WHERE IFNULL(f.deleted, 'N') <> 'Y' AND IFNULL(f.visibility, 1) <> 0
     ORDER BY f.party_name;
END$$

-- ---------------------------------------------------------------------------------------------
-- The state tree (DacStateTreeView "procStateSelect"): the states of the facility's protocol with
-- how many of its babies (born between the dates) are in each state or below it.
-- ---------------------------------------------------------------------------------------------
DROP PROCEDURE IF EXISTS procStateSelect$$
CREATE PROCEDURE procStateSelect(IN g_or_f_id CHAR(36), IN count_start_date DATETIME, IN count_end_date DATETIME)
BEGIN
    WITH RECURSIVE
    tree (code, below) AS (
        SELECT s.code, s.code FROM Protocol_State s
        UNION ALL
        SELECT tree.code, c.code FROM tree JOIN Protocol_State c ON c.parent_state_code = tree.below),
    babies AS (
        SELECT b.baby_state, b.tracking_status
          FROM Baby b
         WHERE (b.responsible_facility = g_or_f_id
                OR b.responsible_facility IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = g_or_f_id))
           AND (count_start_date IS NULL OR b.birth_datetime >= count_start_date)
           AND (count_end_date IS NULL OR b.birth_datetime <= count_end_date))
    -- k.m = 1: the marker row the file cabinet splits its drawers at ("Account for Babies", first
    -- of the no-action drawer), just after No Action Needed.
    SELECT IF(k.m = 1, 'AD105D1A-B10F-ACE0-0000-000000000006', CAST(s.code AS CHAR(38))) AS str_code, s.alt_code,
           IF(k.m = 1, 'Account for Babies', s.label) AS label, IF(k.m = 1, 'Account for Babies', s.description) AS description,
           s.UITreeDepth + k.m AS UITreeDepth, s.UITreeSequence,
           s.UIAction,
           CAST((SELECT COUNT(*) FROM babies x JOIN tree t ON t.below = x.baby_state
                  WHERE t.code = s.code
                    AND (s.parent_state_code IS NULL
                         OR x.tracking_status IN ('AD105D1A-B10F-ACE0-0000-000000000001', 'AD105D1A-B10F-ACE0-0000-000000000006')))
                AS SIGNED) AS BabyCount,
           IF(k.m = 1, s.code, s.parent_state_code) AS parent_state_code, s.folder_description
      FROM Protocol_State s JOIN (SELECT 0 AS m UNION ALL SELECT 1) k ON k.m = 0 OR s.code = 'BBBBBBBB-FA1C-4398-9230-045D3CE59657'
     WHERE s.date_obsoleted IS NULL
       AND (s.parent_state_code IS NULL
            OR s.code IN (SELECT sp.state_code FROM State_Is_For_Protocol sp
                           WHERE sp.protocol_id IN (SELECT pf.protocol_id FROM Protocol_Used_By_Facility pf
                                                     WHERE pf.facility_id = g_or_f_id
                                                        OR pf.facility_id IN (SELECT g.facility_id FROM Facility_In_Group g WHERE g.group_id = g_or_f_id)))
            OR NOT EXISTS (SELECT 1 FROM Protocol_Used_By_Facility pf WHERE pf.facility_id = g_or_f_id))
     ORDER BY s.UITreeSequence, k.m;
END$$

DELIMITER ;

DELIMITER $$

-- ---------------------------------------------------------------------------------------------
-- Transfers (DsBabyTransfer, BabyTransfer)
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procBabyTransferSelect$$
CREATE PROCEDURE procBabyTransferSelect(IN baby_id CHAR(36))
BEGIN
    SELECT t.id, t.baby_id, t.from_facility, ff.party_name AS from_facility_name, t.to_facility,
           tf.party_name AS to_facility_name, t.transfered_date, t.reason, t.change_datetime, t.change_user_id,
           t.centralized_db_transfer
      FROM Transfer t
      LEFT JOIN Party ff ON ff.id = t.from_facility
      LEFT JOIN Party tf ON tf.id = t.to_facility
     WHERE t.baby_id = baby_id
     ORDER BY t.transfered_date, t.change_datetime;
END$$

DROP PROCEDURE IF EXISTS procBabyTransferInsert$$
CREATE PROCEDURE procBabyTransferInsert(IN id CHAR(36), IN baby_id CHAR(36), IN from_facility CHAR(36), IN to_facility CHAR(36), IN transfered_date DATETIME, IN reason VARCHAR(1024), IN change_user_id VARCHAR(30), IN centralized_db_transfer VARCHAR(1))
BEGIN
    INSERT INTO Transfer (id, baby_id, from_facility, to_facility, transfered_date, reason, centralized_db_transfer, change_datetime, change_user_id)
    VALUES (id, baby_id, from_facility, to_facility, transfered_date, reason, centralized_db_transfer, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procBabyTransferUpdate$$
CREATE PROCEDURE procBabyTransferUpdate(IN id CHAR(36), IN from_facility CHAR(36), IN to_facility CHAR(36), IN transfered_date DATETIME, IN reason VARCHAR(1024), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN centralized_db_transfer VARCHAR(1))
BEGIN
    UPDATE Transfer t
       SET t.from_facility = from_facility,
           t.to_facility = to_facility,
           t.transfered_date = transfered_date,
           t.reason = reason,
           t.centralized_db_transfer = centralized_db_transfer,
           t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.id = id;
END$$

DROP PROCEDURE IF EXISTS procBabyTransferDelete$$
CREATE PROCEDURE procBabyTransferDelete(IN id CHAR(36))
BEGIN
    DELETE FROM Transfer WHERE Transfer.id = id;
END$$

-- procChangeBabyResponsibleFacility: the baby now belongs to the facility and is known to it.
DROP PROCEDURE IF EXISTS procChangeBabyResponsibleFacility$$
CREATE PROCEDURE procChangeBabyResponsibleFacility(IN baby_id CHAR(36), IN resp_facility CHAR(36),
    IN centralized_db VARCHAR(1), IN change_user_id VARCHAR(50), IN user_id CHAR(36))
BEGIN
    INSERT IGNORE INTO Party_Known_To_Facility (party_id, facility_id, change_datetime, change_user_id)
    VALUES (baby_id, resp_facility, NOW(), change_user_id);
    UPDATE Party p SET p.record_change_datetime = NOW(), p.change_datetime = NOW(), p.change_user_id = change_user_id
     WHERE p.id = baby_id;
    UPDATE Baby b
       SET b.responsible_facility = resp_facility, b.record_change_datetime = NOW(), b.change_datetime = NOW(),
           b.change_user_id = change_user_id
     WHERE b.id = baby_id;
END$$

-- procBabyTranferOutOfSystem: the baby's tracking status becomes "Transferred Out", with a
-- tracking status history row.
DROP PROCEDURE IF EXISTS procBabyTranferOutOfSystem$$
CREATE PROCEDURE procBabyTranferOutOfSystem(IN baby_id CHAR(36), IN facility_id CHAR(36))
BEGIN
    DECLARE old_status CHAR(36);
    SET old_status = (SELECT b.tracking_status FROM Baby b WHERE b.id = baby_id);
    IF NOT (old_status <=> 'AD105D1A-B10F-ACE0-0000-000000000003') THEN
        UPDATE Tracking_Status_History_Record h SET h.exited_datetime = NOW()
         WHERE h.baby_id = baby_id AND h.exited_datetime IS NULL;
        INSERT INTO Tracking_Status_History_Record (id, baby_id, entered_datetime, reason, from_tstatus, to_tstatus,
                                                    change_datetime, change_user_id, during_state)
        SELECT master.newid(), b.id, NOW(), CONCAT('Transferred out of ', IFNULL(f.party_name, 'the system')), b.tracking_status,
               'AD105D1A-B10F-ACE0-0000-000000000003', NOW(), b.change_user_id, b.baby_state
          FROM Baby b LEFT JOIN Party f ON f.id = facility_id
         WHERE b.id = baby_id;
    END IF;
    UPDATE Baby b
       SET b.tracking_status = 'AD105D1A-B10F-ACE0-0000-000000000003', b.tstatus_change_datetime = NOW(),
           b.record_change_datetime = NOW(), b.change_datetime = NOW()
     WHERE b.id = baby_id;
END$$

-- procBabyTransferBackIntoSystem: the baby is tracked again ("In Progress") at the facility.
DROP PROCEDURE IF EXISTS procBabyTransferBackIntoSystem$$
CREATE PROCEDURE procBabyTransferBackIntoSystem(IN baby_id CHAR(36), IN facility_id CHAR(36))
BEGIN
    UPDATE Tracking_Status_History_Record h SET h.exited_datetime = NOW()
     WHERE h.baby_id = baby_id AND h.exited_datetime IS NULL;
    INSERT INTO Tracking_Status_History_Record (id, baby_id, entered_datetime, reason, from_tstatus, to_tstatus,
                                                change_datetime, change_user_id, during_state)
    SELECT master.newid(), b.id, NOW(), CONCAT('Transferred back into ', IFNULL(f.party_name, 'the system')), b.tracking_status,
           'AD105D1A-B10F-ACE0-0000-000000000001', NOW(), b.change_user_id, b.baby_state
      FROM Baby b LEFT JOIN Party f ON f.id = facility_id
     WHERE b.id = baby_id;
    UPDATE Baby b
       SET b.tracking_status = 'AD105D1A-B10F-ACE0-0000-000000000001', b.tstatus_change_datetime = NOW(),
           b.responsible_facility = IFNULL(facility_id, b.responsible_facility),
           b.record_change_datetime = NOW(), b.change_datetime = NOW()
     WHERE b.id = baby_id;
END$$

-- procBabyFacilitySelect: the baby's responsible and birth facilities.
DROP PROCEDURE IF EXISTS procBabyFacilitySelect$$
CREATE PROCEDURE procBabyFacilitySelect(IN baby_id CHAR(36))
BEGIN
    SELECT b.responsible_facility, rf.party_name AS responsible_facility_name,
           b.birthing_facility_id, bf.party_name AS birthing_facility_name
      FROM Baby b
      LEFT JOIN Party rf ON rf.id = b.responsible_facility
      LEFT JOIN Party bf ON bf.id = b.birthing_facility_id
     WHERE b.id = baby_id;
END$$

-- ---------------------------------------------------------------------------------------------
-- Insurance (dsInsurancePolicy)
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procInsurancePolicySelect$$
CREATE PROCEDURE procInsurancePolicySelect(IN baby_id CHAR(36))
BEGIN
    SELECT i.id, i.baby_id, i.policy_holder_id, i.insurance_carrier_id, i.group_number, i.policy_number,
           i.insurance_type, i.change_datetime, i.change_user_id, i.ht35_pkey, it.description
      FROM Insurance_Policy i
      LEFT JOIN Insurance_Type it ON it.code = i.insurance_type
     WHERE i.baby_id = baby_id
     ORDER BY i.change_datetime;
END$$

DROP PROCEDURE IF EXISTS procInsurancePolicyInsert$$
CREATE PROCEDURE procInsurancePolicyInsert(IN id CHAR(36), IN baby_id CHAR(36), IN policy_holder_id CHAR(36), IN insurance_carrier_id CHAR(36), IN group_number VARCHAR(40), IN policy_number VARCHAR(40), IN insurance_type CHAR(36), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN ht35_pkey INT)
BEGIN
    INSERT INTO Insurance_Policy (id, baby_id, policy_holder_id, insurance_carrier_id, group_number, policy_number, insurance_type, ht35_pkey, change_datetime, change_user_id)
    VALUES (id, baby_id, policy_holder_id, insurance_carrier_id, group_number, policy_number, insurance_type, ht35_pkey, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procInsurancePolicyUpdate$$
CREATE PROCEDURE procInsurancePolicyUpdate(IN id CHAR(36), IN baby_id CHAR(36), IN policy_holder_id CHAR(36), IN insurance_carrier_id CHAR(36), IN group_number VARCHAR(40), IN policy_number VARCHAR(40), IN insurance_type CHAR(36), IN change_datetime DATETIME, IN change_user_id VARCHAR(30), IN ht35_pkey INT, IN Original_id CHAR(36))
BEGIN
    UPDATE Insurance_Policy t
       SET t.id = id, t.baby_id = baby_id, t.policy_holder_id = policy_holder_id,
           t.insurance_carrier_id = insurance_carrier_id, t.group_number = group_number,
           t.policy_number = policy_number, t.insurance_type = insurance_type, t.ht35_pkey = ht35_pkey,
           t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.id = Original_id;
END$$

DROP PROCEDURE IF EXISTS procInsurancePolicyDelete$$
CREATE PROCEDURE procInsurancePolicyDelete(IN Original_id CHAR(36))
BEGIN
    DELETE FROM Insurance_Policy WHERE Insurance_Policy.id = Original_id;
END$$

-- ---------------------------------------------------------------------------------------------
-- Properties (notes) of objects (DsProperty) and their names (DsObjectPropertyName)
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procPropertySelect$$
CREATE PROCEDURE procPropertySelect(IN for_party_id CHAR(36), IN obj_id CHAR(36), IN obj_type CHAR(36), IN user_id CHAR(36))
BEGIN
    SELECT pr.id, pr.obj_id, pr.for_party_id, pr.obj_type, pr.property_name, pr.value, pr.date_created,
           pr.change_datetime, pr.change_nbr, pr.change_user_id, pr.obj_property_name_code,
           opn.description AS obj_property_description
      FROM Property pr
      LEFT JOIN Object_Property_Name opn ON opn.code = pr.obj_property_name_code
     WHERE (obj_id IS NULL OR pr.obj_id = obj_id)
       AND (obj_type IS NULL OR pr.obj_type = obj_type)
       AND (for_party_id IS NULL OR pr.for_party_id = for_party_id OR (obj_id IS NULL AND pr.obj_id = for_party_id))
       AND (obj_id IS NOT NULL OR for_party_id IS NOT NULL)
     ORDER BY pr.date_created DESC;
END$$

DROP PROCEDURE IF EXISTS procPropertyInsert$$
CREATE PROCEDURE procPropertyInsert(IN id CHAR(36), IN obj_id CHAR(36), IN for_party_id CHAR(36), IN obj_type CHAR(36), IN property_name VARCHAR(64), IN value VARCHAR(4096), IN date_created DATETIME, IN change_datetime DATETIME, IN change_nbr INT, IN change_user_id VARCHAR(30), IN obj_property_name_code CHAR(36))
BEGIN
    INSERT INTO Property (id, obj_id, for_party_id, obj_type, property_name, value, date_created, change_nbr,
                          obj_property_name_code, change_datetime, change_user_id)
    VALUES (id, obj_id, for_party_id, obj_type, property_name, value, IFNULL(date_created, NOW()),
            IFNULL(change_nbr, 0), obj_property_name_code, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procPropertyUpdate$$
CREATE PROCEDURE procPropertyUpdate(IN id CHAR(36), IN property_name VARCHAR(64), IN value VARCHAR(4096), IN change_datetime DATETIME, IN change_nbr INT, IN change_user_id VARCHAR(30), IN obj_id CHAR(36))
BEGIN
    UPDATE Property t
       SET t.property_name = property_name, t.value = value, t.obj_id = IFNULL(obj_id, t.obj_id),
           t.change_nbr = IFNULL(t.change_nbr, 0) + 1, t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.id = id;
END$$

DROP PROCEDURE IF EXISTS procPropertyDelete$$
CREATE PROCEDURE procPropertyDelete(IN id CHAR(36))
BEGIN
    DELETE FROM Property WHERE Property.id = id;
END$$

-- procPropertyInsertForBasketBabies: the same note on every baby in the user's basket.
DROP PROCEDURE IF EXISTS procPropertyInsertForBasketBabies$$
CREATE PROCEDURE procPropertyInsertForBasketBabies(IN ht_user_id CHAR(36), IN property_name VARCHAR(64), IN value VARCHAR(4096), IN change_user_id VARCHAR(30), IN obj_property_name_code CHAR(36))
BEGIN
    INSERT INTO Property (id, obj_id, for_party_id, obj_type, property_name, value, date_created, change_nbr,
                          obj_property_name_code, change_datetime, change_user_id)
    SELECT master.newid(), bb.baby_id, bb.baby_id, '12121212-FA1C-4398-9230-045D3CE59602', property_name, value,
           NOW(), 0, obj_property_name_code, NOW(), change_user_id
      FROM Baby_Basket bb
     WHERE bb.ht_user_id = ht_user_id;
END$$

-- procObjectPropertyNameSelect: the property names (of one object type when given); the property
-- screen reads them as id/property_name too.
DROP PROCEDURE IF EXISTS procObjectPropertyNameSelect$$
CREATE PROCEDURE procObjectPropertyNameSelect(IN obj_type_code CHAR(36))
BEGIN
    SELECT o.code, o.alt_code, o.obj_type_code, o.description, o.date_obsoleted, o.visibility, o.list_order,
           o.change_datetime, o.change_user_id, o.possible_values, o.code AS id, o.description AS property_name
      FROM Object_Property_Name o
     WHERE obj_type_code IS NULL OR (o.obj_type_code = obj_type_code AND o.date_obsoleted IS NULL)
     ORDER BY o.list_order, o.description;
END$$

DROP PROCEDURE IF EXISTS procObjectPropertyNameInsert$$
CREATE PROCEDURE procObjectPropertyNameInsert(IN code CHAR(36), IN alt_code VARCHAR(20), IN obj_type_code CHAR(36), IN description VARCHAR(1024), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN change_user_id VARCHAR(30), IN possible_values VARCHAR(1024))
BEGIN
    INSERT INTO Object_Property_Name (code, alt_code, obj_type_code, description, date_obsoleted, visibility, list_order, possible_values, change_datetime, change_user_id)
    VALUES (code, alt_code, obj_type_code, description, date_obsoleted, visibility, list_order, possible_values, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procObjectPropertyNameUpdate$$
CREATE PROCEDURE procObjectPropertyNameUpdate(IN code CHAR(36), IN alt_code VARCHAR(20), IN obj_type_code CHAR(36), IN description VARCHAR(1024), IN date_obsoleted DATETIME, IN visibility INT, IN list_order INT, IN change_user_id VARCHAR(30), IN possible_values VARCHAR(1024))
BEGIN
    UPDATE Object_Property_Name t
       SET t.alt_code = alt_code,
           t.obj_type_code = obj_type_code,
           t.description = description,
           t.date_obsoleted = date_obsoleted,
           t.visibility = visibility,
           t.list_order = list_order,
           t.possible_values = possible_values,
           t.change_datetime = NOW(), t.change_user_id = change_user_id
     WHERE t.code = code;
END$$

DROP PROCEDURE IF EXISTS procObjectPropertyNameDelete$$
CREATE PROCEDURE procObjectPropertyNameDelete(IN code CHAR(36))
BEGIN
    DELETE FROM Object_Property_Name WHERE Object_Property_Name.code = code;
END$$

-- ---------------------------------------------------------------------------------------------
-- The baby picture (BabyPicture): read-only sections of one baby's record
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procBabyPictureBabyDetail$$
CREATE PROCEDURE procBabyPictureBabyDetail(IN baby_id CHAR(36), IN facility_id CHAR(36))
BEGIN
    SELECT b.id, L.FullName AS full_name, L.baby_IDNumber AS IDNumber, b.birth_datetime, b.gender,
           L.stateName AS state, L.nursery_description AS nursery, L.responsible_facility_name,
           L.birth_facility AS birthing_facility_name, L.SourceFacilityName AS source_facility,
           L.baby_stageName AS stage, L.tracking_status_description AS tracking_status, b.deceased
      FROM Baby b
      JOIN vwBabyListRow L ON L.baby_id = b.id
     WHERE b.id = baby_id;
END$$

DROP PROCEDURE IF EXISTS procBabyPictureContacts$$
CREATE PROCEDURE procBabyPictureContacts(IN baby_id CHAR(36))
BEGIN
    SELECT t.description AS relation, p.party_name AS contact,
           (SELECT ph.ph_number FROM Phone_Number ph WHERE ph.party_id = p.id ORDER BY ph.change_datetime DESC LIMIT 1) AS phone,
           (SELECT CONCAT_WS(', ', a.line_1, a.city, a.state, a.zip) FROM Address a WHERE a.party_id = p.id
             ORDER BY a.change_datetime DESC LIMIT 1) AS address
      FROM Contact_Role cr
      JOIN Party p ON p.id = cr.contact_id
      LEFT JOIN Contact_Role_Type t ON t.code = cr.contact_role_type
     WHERE cr.for_party_id = baby_id AND cr.role_end IS NULL
     ORDER BY t.list_order;
END$$

DROP PROCEDURE IF EXISTS procBabyPictureDxTests$$
CREATE PROCEDURE procBabyPictureDxTests(IN baby_id CHAR(36))
BEGIN
    SELECT e.event_date, st.description AS stage, tt.description AS test, t.ear, tr.description AS result,
           f.party_name AS facility
      FROM Event e
      JOIN Test t ON t.event_id = e.id
      LEFT JOIN EHDI_Stage st ON st.code = e.stage_code
      LEFT JOIN Test_Type tt ON tt.code = t.test_type
      LEFT JOIN Test_Result tr ON tr.code = t.result
      LEFT JOIN Party f ON f.id = e.facility_id
     WHERE e.baby_id = baby_id
     ORDER BY e.event_date, t.ear;
END$$

DROP PROCEDURE IF EXISTS procBabyPictureAudiogram$$
CREATE PROCEDURE procBabyPictureAudiogram(IN baby_id CHAR(36))
BEGIN
    SELECT a.title, a.date_created FROM Audiogram a WHERE a.baby_id = baby_id ORDER BY a.date_created;
END$$

DROP PROCEDURE IF EXISTS procBabyPictureAmp$$
CREATE PROCEDURE procBabyPictureAmp(IN babyID CHAR(36))
BEGIN
    SELECT a.ear, ty.description AS type, s.description AS style, a.date_fitted, a.discontinued_date,
           a.manufacturer, a.model_number
      FROM Amplification a
      LEFT JOIN Amplification_Type ty ON ty.code = a.type
      LEFT JOIN Amplification_Style s ON s.code = a.style
     WHERE a.baby_id = babyID
     ORDER BY a.date_fitted;
END$$

DROP PROCEDURE IF EXISTS procBabyPictureEnroll$$
CREATE PROCEDURE procBabyPictureEnroll(IN babyID CHAR(36))
BEGIN
    SELECT n.date_enrolled, p.party_name AS enrolled_with, n.service, n.status, n.status_date
      FROM Enrollment n
      LEFT JOIN Party p ON p.id = n.with_party_id
     WHERE n.baby_id = babyID
     ORDER BY n.date_enrolled;
END$$

DROP PROCEDURE IF EXISTS procBabyPictureHearingDisposition$$
CREATE PROCEDURE procBabyPictureHearingDisposition(IN baby_id CHAR(36))
BEGIN
    SELECT h.ear, dt.description AS disposition, dl.description AS degree_of_loss, h.confirmed,
           h.date_confirmed, h.date_evaluated, p.party_name AS confirmed_by
      FROM Hearing_Disposition h
      LEFT JOIN Disposition_Type dt ON dt.code = h.disposition_type
      LEFT JOIN Degree_Of_Loss dl ON dl.code = h.degree_of_loss
      LEFT JOIN Party p ON p.id = h.confirmed_by_person_id
     WHERE h.baby_id = baby_id
     ORDER BY h.date_confirmed;
END$$

DROP PROCEDURE IF EXISTS procBabyPictureLetterHistory$$
CREATE PROCEDURE procBabyPictureLetterHistory(IN baby_id CHAR(36))
BEGIN
    SELECT l.title AS letter, p.party_name AS recipient, lc.generated_on, lc.printed_on, lc.sent_on
      FROM Letter_Copy lc
      LEFT JOIN Letter l ON l.id = lc.letter_id
      LEFT JOIN Party p ON p.id = lc.contact_id
     WHERE lc.baby_id = baby_id
     ORDER BY lc.generated_on;
END$$

DROP PROCEDURE IF EXISTS procBabyPictureMCR$$
CREATE PROCEDURE procBabyPictureMCR(IN baby_id CHAR(36))
BEGIN
    SELECT st.description AS stage, mc.for_ear AS ear, tt.description AS test, tr.description AS result,
           mc.date_determined_on
      FROM Most_Conclusive_Result mc
      LEFT JOIN Test t ON t.ID = mc.test_id
      LEFT JOIN EHDI_Stage st ON st.code = mc.for_stage_code
      LEFT JOIN Test_Type tt ON tt.code = t.test_type
      LEFT JOIN Test_Result tr ON tr.code = t.result
     WHERE mc.baby_id = baby_id AND mc.date_obsoleted IS NULL
     ORDER BY mc.date_determined_on, mc.for_ear;
END$$

DROP PROCEDURE IF EXISTS procBabyPictureNotes$$
CREATE PROCEDURE procBabyPictureNotes(IN baby_id CHAR(36))
BEGIN
    SELECT pr.date_created, pr.property_name AS subject, pr.value AS note, pr.change_user_id AS entered_by
      FROM Property pr
     WHERE (pr.obj_id = baby_id OR pr.for_party_id = baby_id) AND pr.property_name <> 'SourcePrimaryKey'
     ORDER BY pr.date_created DESC;
END$$

DROP PROCEDURE IF EXISTS procBabyPictureRecomAction$$
CREATE PROCEDURE procBabyPictureRecomAction(IN baby_id CHAR(36))
BEGIN
    SELECT r.date_recommended, at.description AS action, r.action_description, rs.description AS status,
           r.date_status_changed, p.party_name AS responsible
      FROM Recommended_Action r
      LEFT JOIN Action_Type at ON at.code = r.type
      LEFT JOIN Recommendation_Status rs ON rs.code = r.status
      LEFT JOIN Party p ON p.id = IFNULL(r.resp_party_id, r.resp_person_id)
     WHERE r.baby_id = baby_id
     ORDER BY r.date_recommended;
END$$

DROP PROCEDURE IF EXISTS procBabyPictureRiskIndicator$$
CREATE PROCEDURE procBabyPictureRiskIndicator(IN baby_id CHAR(36))
BEGIN
    SELECT ri.label AS indicator, rr.result, rr.details, rr.date_assessed
      FROM Risk_Indicators i
      JOIN Risk_Indicator_Result rr ON rr.indicators_id = i.id
      LEFT JOIN Risk_Indicator ri ON ri.id = rr.indicator_id
     WHERE i.baby_id = baby_id
     ORDER BY ri.list_order;
END$$

DROP PROCEDURE IF EXISTS procBabyPictureStateHistory$$
CREATE PROCEDURE procBabyPictureStateHistory(IN baby_id CHAR(36))
BEGIN
    SELECT fs.label AS from_state, ts.label AS to_state, h.entered_datetime, h.exited_datetime, h.reason
      FROM State_History_Record h
      LEFT JOIN State_Transition st ON st.code = h.transition_code
      LEFT JOIN Protocol_State fs ON fs.code = st.from_state_code
      LEFT JOIN Protocol_State ts ON ts.code = st.to_state_code
     WHERE h.baby_id = baby_id
     ORDER BY h.entered_datetime;
END$$

DELIMITER ;
