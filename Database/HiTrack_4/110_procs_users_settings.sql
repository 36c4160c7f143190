-- Procedures (and the view vwParameters) for users and rights, facilities, settings and code
-- tables: the callers are 003 Settings/DacSettings, UserMaintainence, Facility, DacFacility,
-- dacFacilityGroup, DacHTUser*, DacUserGroup*, DacCodeTable, DacHTParameter, DacEquipment,
-- NurseryGroup, DacExternalLinks, SettingStateManager, MedicalPersons, Database_History and the
-- 006/007/008 callers of the same procedures.
-- Parameters are named as the callers' SqlParameters without '@'; columns are written with their
-- table alias, since a parameter wins over a column of the same name. Write procedures end with
-- their INSERT/UPDATE/DELETE so the caller gets the row count.

DELIMITER $$

-- ---------------------------------------------------------------------------------------------
-- Settings (DacSettings: Setting, vwParameters, HTUser, HTUserGroup, Facility, HTSite)
-- ---------------------------------------------------------------------------------------------

-- vwParameters: the HT parameters as the settings screens show them.
CREATE OR REPLACE VIEW vwParameters AS
SELECT p.code, p.task_area AS nice_task_area, p.param_name AS nice_param_name, p.description,
       p.site_settable, p.group_settable, p.user_settable, p.facility_settable,
       p.system_wide_default, p.data_domain, p.UIentry_type
  FROM HT_Parameter p$$

-- vwScreeningTestTypes: the code list of the settings of data domain VWSCREENINGTESTTYPES (the
-- settings screens read it through procCodeTableSelect): the test types of the screening stages
-- (EHDI stages Inpatient and Outpatient).
CREATE OR REPLACE VIEW vwScreeningTestTypes AS
SELECT t.code, t.alt_code, t.description, t.date_obsoleted, t.visibility, t.list_order,
       t.change_datetime, t.change_user_id
  FROM Test_Type t
 WHERE t.code IN (SELECT s.test_type_code FROM Test_Type_Is_For_Stage s
                   WHERE s.stage_code IN ('BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652'))$$

DROP PROCEDURE IF EXISTS procParametersList$$
CREATE PROCEDURE procParametersList()
BEGIN
    SELECT v.code, v.nice_task_area, v.nice_param_name, v.description, v.site_settable,
           v.group_settable, v.user_settable, v.facility_settable, v.system_wide_default,
           v.data_domain, v.UIentry_type
      FROM vwParameters v
     ORDER BY v.nice_task_area, v.nice_param_name;
END$$

-- procSettingList: every setting. NiceValue is the value as the settings screens show it: for
-- the code and facility domains (data_domain) the description or name the stored code or id
-- stands for (none for an id that stands for nothing, such as the "-Blank-" entry's empty Guid),
-- otherwise the value itself. code_id is the parameter code followed by the setting
-- id (as Settings.AddSetting builds it).
DROP PROCEDURE IF EXISTS procSettingList$$
CREATE PROCEDURE procSettingList()
BEGIN
    SELECT s.id, s.parameter_code, s.obj_id, s.obj_type, s.value,
           CASE UPPER(p.data_domain)
                        WHEN 'NURSERY_LEVEL' THEN (SELECT n.description FROM Nursery_Level n WHERE n.code = s.value)
                        WHEN 'INSURANCE_TYPE' THEN (SELECT i.description FROM Insurance_Type i WHERE i.code = s.value)
                        WHEN 'VWSCREENINGTESTTYPES' THEN (SELECT t.description FROM Test_Type t WHERE t.code = s.value)
                        WHEN 'FACILITY' THEN (SELECT f.party_name FROM Facility f WHERE f.id = s.value)
                        ELSE s.value END AS NiceValue,
           s.change_datetime, s.change_user_id, CONCAT(s.parameter_code, s.id) AS code_id
      FROM Setting s
      LEFT JOIN HT_Parameter p ON p.code = s.parameter_code
     ORDER BY s.parameter_code, s.obj_type;
END$$

DROP PROCEDURE IF EXISTS procSettingInsert$$
CREATE PROCEDURE procSettingInsert(IN id CHAR(36), IN parameter_code CHAR(36), IN obj_id CHAR(36),
    IN obj_type VARCHAR(50), IN value VARCHAR(4096), IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO Setting (id, parameter_code, obj_id, obj_type, value, change_datetime, change_user_id)
    VALUES (id, parameter_code, obj_id, obj_type, value, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procSettingModify$$
CREATE PROCEDURE procSettingModify(IN id CHAR(36), IN parameter_code CHAR(36), IN obj_id CHAR(36),
    IN obj_type VARCHAR(50), IN value VARCHAR(4096), IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    UPDATE Setting s
       SET s.parameter_code = parameter_code, s.obj_id = obj_id, s.obj_type = obj_type,
           s.value = value, s.change_datetime = NOW(), s.change_user_id = change_user_id
     WHERE s.id = id;
END$$

DROP PROCEDURE IF EXISTS procSettingDelete$$
CREATE PROCEDURE procSettingDelete(IN id CHAR(36))
BEGIN
    DELETE s FROM Setting s WHERE s.id = id;
END$$

-- procHTUserList: one user (id given) or all users, by name, with the (first) group the user is
-- in: group_id and group (the users grid of the desktop client shows them).
DROP PROCEDURE IF EXISTS procHTUserList$$
CREATE PROCEDURE procHTUserList(IN id CHAR(36))
BEGIN
    SELECT u.id, u.username, u.password, u.password_expiration_date, u.days_to_expire, u.active,
           u.change_datetime, u.change_user_id, u.known_to_site_id, u.password_changed_datetime,
           g.id AS group_id, g.description AS `group`
      FROM HT_User u
      LEFT JOIN User_Group g ON g.id = (SELECT MIN(ig.user_group_id) FROM HT_User_In_User_Group ig
                                          WHERE ig.ht_user_id = u.id)
     WHERE id IS NULL OR u.id = id
     ORDER BY u.username;
END$$

DROP PROCEDURE IF EXISTS procAllUserGroupList$$
CREATE PROCEDURE procAllUserGroupList()
BEGIN
    SELECT g.id, g.description, g.change_datetime, g.change_user_id
      FROM User_Group g
     ORDER BY g.description;
END$$

-- procFacilityList: one facility (id given) or all; ddOnly 'Y' (drop-down lists) leaves out
-- deleted facilities. With the facility's first phone number and address, its primary contact
-- and the names of the protocols it uses.
DROP PROCEDURE IF EXISTS procFacilityList$$
CREATE PROCEDURE procFacilityList(IN id CHAR(36), IN ddOnly VARCHAR(1))
BEGIN
    SELECT f.id, f.facility_type, f.system_use_type, f.party_name, f.aggregate_site_id, f.alt_id,
           f.visibility, f.preferred_locator, f.change_datetime, f.change_user_id,
           (SELECT GROUP_CONCAT(p.protocol_name ORDER BY p.list_order SEPARATOR ', ')
              FROM Protocol_Used_By_Facility pf JOIN HTProtocol p ON p.id = pf.protocol_id
             WHERE pf.facility_id = f.id) AS Protocol_Used_name,
           ph.id AS phone_id, ph.ph_number,
           a.id AS address_id, a.line_1, a.line_2, a.line_3, a.city, a.state, a.zip,
           (SELECT c.party_name
              FROM Contact_Role cr JOIN Party c ON c.id = cr.contact_id
             WHERE cr.for_party_id = f.id AND cr.role_end IS NULL
               AND cr.contact_role_type = 'CAAABBBB-FA1C-4398-9230-045D3CE59657'
             LIMIT 1) AS contact
      FROM Facility f
      LEFT JOIN Phone_Number ph ON ph.id = (SELECT x.id FROM Phone_Number x WHERE x.party_id = f.id LIMIT 1)
      LEFT JOIN Address a ON a.id = (SELECT y.id FROM Address y WHERE y.party_id = f.id LIMIT 1)
     WHERE (id IS NULL OR f.id = id)
       AND (COALESCE(ddOnly, 'N') <> 'Y' OR COALESCE(f.deleted, 'N') <> 'Y')
     ORDER BY f.party_name;
END$$

-- procHTSiteList: the sites (regional and central offices) settings can be made for.
DROP PROCEDURE IF EXISTS procHTSiteList$$
CREATE PROCEDURE procHTSiteList()
BEGIN
    SELECT p.id, p.is_person, p.system_use_type, p.party_name, p.aggregate_site_id, p.alt_id,
           p.visibility, p.preferred_locator, p.deleted, p.change_datetime, p.change_user_id, p.entered_on
      FROM Party p
     WHERE p.system_use_type IN ('CCCCCCCC-FA1C-4398-9230-045D3CE59649', 'CCCCCCCC-FA1C-4398-9230-045D3CE59650')
       AND COALESCE(p.deleted, 'N') <> 'Y'
     ORDER BY p.party_name;
END$$

-- procSystemUseTypeEntities: the parties of one system use type, those known to the facility
-- when one is given.
DROP PROCEDURE IF EXISTS procSystemUseTypeEntities$$
CREATE PROCEDURE procSystemUseTypeEntities(IN system_use_type CHAR(36), IN facility_id CHAR(36))
BEGIN
    SELECT p.id, p.party_name, p.is_person, p.alt_id, p.system_use_type
      FROM Party p
     WHERE p.system_use_type = system_use_type
       AND COALESCE(p.deleted, 'N') <> 'Y'
       AND (facility_id IS NULL OR EXISTS (SELECT 1 FROM Party_Known_To_Facility k
                                            WHERE k.party_id = p.id AND k.facility_id = facility_id))
     ORDER BY p.party_name;
END$$

-- ---------------------------------------------------------------------------------------------
-- Users, user groups and access rights (UserMaintainence, DacHTUser, DacHTUserInUserGroup,
-- DacUserGroup, DacUserGroupPossessesAccessRight)
-- ---------------------------------------------------------------------------------------------

-- procAllHTUserList: every user with the (first) group it is in: group_id and group.
DROP PROCEDURE IF EXISTS procAllHTUserList$$
CREATE PROCEDURE procAllHTUserList()
BEGIN
    SELECT u.id, u.username, u.active, u.password_expiration_date, u.days_to_expire,
           u.known_to_site_id, u.password_changed_datetime, u.change_datetime, u.change_user_id,
           g.id AS group_id, g.description AS `group`
      FROM HT_User u
      LEFT JOIN User_Group g ON g.id = (SELECT MIN(ig.user_group_id) FROM HT_User_In_User_Group ig
                                          WHERE ig.ht_user_id = u.id)
     ORDER BY u.username;
END$$

-- procHTUsersWithSameFacilityAccessAsCurrentUser: the users who work in one of the facilities the
-- given user works in (or use one of the user's facility groups); with include_admins 'N' the
-- users whose groups hold the System Administrator right are left out.
DROP PROCEDURE IF EXISTS procHTUsersWithSameFacilityAccessAsCurrentUser$$
CREATE PROCEDURE procHTUsersWithSameFacilityAccessAsCurrentUser(IN user_id CHAR(36), IN include_admins VARCHAR(1))
BEGIN
    SELECT u.id, u.username, u.active, u.password_expiration_date, u.days_to_expire,
           u.known_to_site_id, u.password_changed_datetime, u.change_datetime, u.change_user_id,
           g.id AS group_id, g.description AS `group`
      FROM HT_User u
      LEFT JOIN User_Group g ON g.id = (SELECT MIN(ig.user_group_id) FROM HT_User_In_User_Group ig
                                          WHERE ig.ht_user_id = u.id)
     WHERE (EXISTS (SELECT 1 FROM Contact_Role mine
                      JOIN Contact_Role theirs ON theirs.for_party_id = mine.for_party_id
                     WHERE mine.contact_id = user_id AND theirs.contact_id = u.id
                       AND mine.contact_role_type = 'CAAABBBB-FA1C-4398-9230-045D3CE59655'
                       AND theirs.contact_role_type = 'CAAABBBB-FA1C-4398-9230-045D3CE59655'
                       AND mine.role_end IS NULL AND theirs.role_end IS NULL)
            OR EXISTS (SELECT 1 FROM HT_User_Uses_Facility_Group mg
                         JOIN HT_User_Uses_Facility_Group tg ON tg.group_id = mg.group_id
                        WHERE mg.user_id = user_id AND tg.user_id = u.id))
       AND (COALESCE(include_admins, 'N') = 'Y'
            OR NOT EXISTS (SELECT 1 FROM HT_User_In_User_Group ag
                             JOIN User_Group_Possesses_Access_Right ar ON ar.user_group_id = ag.user_group_id
                            WHERE ag.ht_user_id = u.id
                              AND ar.access_right_id = 'FDD4487C-25F1-415A-87CA-92620119125E'))
     ORDER BY u.username;
END$$

DROP PROCEDURE IF EXISTS procHTUserInsert$$
CREATE PROCEDURE procHTUserInsert(IN id CHAR(36), IN username VARCHAR(50), IN password VARCHAR(128),
    IN password_expiration_date DATETIME, IN days_to_expire SMALLINT, IN active VARCHAR(50),
    IN change_datetime DATETIME, IN change_user_id VARCHAR(50), IN known_to_site_id CHAR(36))
BEGIN
    INSERT INTO HT_User (id, username, password, password_expiration_date, days_to_expire, active,
                         change_datetime, change_user_id, known_to_site_id, password_changed_datetime)
    VALUES (id, username, password, password_expiration_date, days_to_expire, COALESCE(active, 'Y'),
            NOW(), change_user_id, known_to_site_id, NOW());
END$$

-- procHTUserModify: a new password also sets password_changed_datetime. error_message stays
-- NULL when the row is saved.
DROP PROCEDURE IF EXISTS procHTUserModify$$
CREATE PROCEDURE procHTUserModify(IN id CHAR(36), IN username VARCHAR(50), IN password VARCHAR(128),
    IN password_expiration_date DATETIME, IN days_to_expire SMALLINT, IN active VARCHAR(50),
    IN change_datetime DATETIME, IN change_user_id VARCHAR(50), IN known_to_site_id CHAR(36),
    OUT error_message VARCHAR(200))
BEGIN
    SET error_message = NULL;
    UPDATE HT_User u
       SET u.password_changed_datetime = IF(BINARY u.password <=> BINARY password, u.password_changed_datetime, NOW()),
           u.username = username, u.password = password,
           u.password_expiration_date = password_expiration_date, u.days_to_expire = days_to_expire,
           u.active = active, u.change_datetime = NOW(), u.change_user_id = change_user_id,
           u.known_to_site_id = known_to_site_id
     WHERE u.id = id;
END$$

DROP PROCEDURE IF EXISTS procHTUserDelete$$
CREATE PROCEDURE procHTUserDelete(IN id CHAR(36))
BEGIN
    DELETE u FROM HT_User u WHERE u.id = id;
END$$

-- procHTUserInUGroupDelete: takes the user out of all its groups.
DROP PROCEDURE IF EXISTS procHTUserInUGroupDelete$$
CREATE PROCEDURE procHTUserInUGroupDelete(IN ht_user_id CHAR(36))
BEGIN
    DELETE ig FROM HT_User_In_User_Group ig WHERE ig.ht_user_id = ht_user_id;
END$$

DROP PROCEDURE IF EXISTS procHTUserInUserGroupList$$
CREATE PROCEDURE procHTUserInUserGroupList(IN ht_user_id CHAR(36), IN user_group_id CHAR(36))
BEGIN
    SELECT ig.ht_user_id, ig.user_group_id, ig.change_datetime, ig.change_user_id
      FROM HT_User_In_User_Group ig
     WHERE (ht_user_id IS NULL OR ig.ht_user_id = ht_user_id)
       AND (user_group_id IS NULL OR ig.user_group_id = user_group_id);
END$$

DROP PROCEDURE IF EXISTS procHTUserInUserGroupInsert$$
CREATE PROCEDURE procHTUserInUserGroupInsert(IN ht_user_id CHAR(36), IN user_group_id CHAR(36),
    IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO HT_User_In_User_Group (ht_user_id, user_group_id, change_datetime, change_user_id)
    VALUES (ht_user_id, user_group_id, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procHTUserInUserGroupModify$$
CREATE PROCEDURE procHTUserInUserGroupModify(IN ht_user_id CHAR(36), IN user_group_id CHAR(36),
    IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    UPDATE HT_User_In_User_Group ig
       SET ig.change_datetime = NOW(), ig.change_user_id = change_user_id
     WHERE ig.ht_user_id = ht_user_id AND ig.user_group_id = user_group_id;
END$$

DROP PROCEDURE IF EXISTS procHTUserInUserGroupDelete$$
CREATE PROCEDURE procHTUserInUserGroupDelete(IN ht_user_id CHAR(36), IN user_group_id CHAR(36))
BEGIN
    DELETE ig FROM HT_User_In_User_Group ig
     WHERE ig.ht_user_id = ht_user_id AND ig.user_group_id = user_group_id;
END$$

-- procGroupsForUser: the groups the user is in.
DROP PROCEDURE IF EXISTS procGroupsForUser$$
CREATE PROCEDURE procGroupsForUser(IN user_id CHAR(36))
BEGIN
    SELECT ig.ht_user_id, ig.user_group_id, g.description, ig.change_datetime, ig.change_user_id
      FROM HT_User_In_User_Group ig
      JOIN User_Group g ON g.id = ig.user_group_id
     WHERE ig.ht_user_id = user_id
     ORDER BY g.description;
END$$

-- procUserGroupHTUsers / procNotUserGroupHTUsers: the users in / not in the group.
DROP PROCEDURE IF EXISTS procUserGroupHTUsers$$
CREATE PROCEDURE procUserGroupHTUsers(IN user_group_id CHAR(36))
BEGIN
    SELECT u.id, u.username, u.active, u.password_expiration_date, u.known_to_site_id
      FROM HT_User u
     WHERE EXISTS (SELECT 1 FROM HT_User_In_User_Group ig
                    WHERE ig.ht_user_id = u.id AND ig.user_group_id = user_group_id)
     ORDER BY u.username;
END$$

DROP PROCEDURE IF EXISTS procNotUserGroupHTUsers$$
CREATE PROCEDURE procNotUserGroupHTUsers(IN user_group_id CHAR(36))
BEGIN
    SELECT u.id, u.username, u.active, u.password_expiration_date, u.known_to_site_id
      FROM HT_User u
     WHERE NOT EXISTS (SELECT 1 FROM HT_User_In_User_Group ig
                        WHERE ig.ht_user_id = u.id AND ig.user_group_id = user_group_id)
     ORDER BY u.username;
END$$

-- procUserGroupList: one group (id given) or all.
DROP PROCEDURE IF EXISTS procUserGroupList$$
CREATE PROCEDURE procUserGroupList(IN id CHAR(36))
BEGIN
    SELECT g.id, g.description, g.change_datetime, g.change_user_id
      FROM User_Group g
     WHERE id IS NULL OR g.id = id
     ORDER BY g.description;
END$$

-- procUserGroupsWithoutSystemAdminRights: the groups that do not hold System Administrator.
DROP PROCEDURE IF EXISTS procUserGroupsWithoutSystemAdminRights$$
CREATE PROCEDURE procUserGroupsWithoutSystemAdminRights()
BEGIN
    SELECT g.id, g.description, g.change_datetime, g.change_user_id
      FROM User_Group g
     WHERE NOT EXISTS (SELECT 1 FROM User_Group_Possesses_Access_Right r
                        WHERE r.user_group_id = g.id
                          AND r.access_right_id = 'FDD4487C-25F1-415A-87CA-92620119125E')
     ORDER BY g.description;
END$$

DROP PROCEDURE IF EXISTS procUserGroupInsert$$
CREATE PROCEDURE procUserGroupInsert(IN id CHAR(36), IN description VARCHAR(100),
    IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO User_Group (id, description, change_datetime, change_user_id)
    VALUES (id, description, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procUserGroupModify$$
CREATE PROCEDURE procUserGroupModify(IN id CHAR(36), IN description VARCHAR(100),
    IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    UPDATE User_Group g
       SET g.description = description, g.change_datetime = NOW(), g.change_user_id = change_user_id
     WHERE g.id = id;
END$$

DROP PROCEDURE IF EXISTS procUserGroupDelete$$
CREATE PROCEDURE procUserGroupDelete(IN id CHAR(36))
BEGIN
    DELETE g FROM User_Group g WHERE g.id = id;
END$$

-- Access rights: all, those the group holds, those it does not.
DROP PROCEDURE IF EXISTS procAllAccessRights$$
CREATE PROCEDURE procAllAccessRights()
BEGIN
    SELECT a.id, a.description FROM Access_Right a ORDER BY a.description;
END$$

DROP PROCEDURE IF EXISTS procAccessRights$$
CREATE PROCEDURE procAccessRights(IN user_group_id CHAR(36))
BEGIN
    SELECT a.id, a.description, a.description AS explanation -- the group builder's hover text
      FROM Access_Right a
     WHERE EXISTS (SELECT 1 FROM User_Group_Possesses_Access_Right r
                    WHERE r.access_right_id = a.id AND r.user_group_id = user_group_id)
     ORDER BY a.description;
END$$

DROP PROCEDURE IF EXISTS procNotAccessRights$$
CREATE PROCEDURE procNotAccessRights(IN user_group_id CHAR(36))
BEGIN
    SELECT a.id, a.description, a.description AS explanation -- the group builder's hover text
      FROM Access_Right a
     WHERE NOT EXISTS (SELECT 1 FROM User_Group_Possesses_Access_Right r
                        WHERE r.access_right_id = a.id AND r.user_group_id = user_group_id)
     ORDER BY a.description;
END$$

DROP PROCEDURE IF EXISTS procUserGroupPossessesAccessRightList$$
CREATE PROCEDURE procUserGroupPossessesAccessRightList(IN user_group_id CHAR(36), IN access_right_id CHAR(36))
BEGIN
    SELECT r.user_group_id, r.access_right_id, r.change_datetime, r.change_user_id
      FROM User_Group_Possesses_Access_Right r
     WHERE (user_group_id IS NULL OR r.user_group_id = user_group_id)
       AND (access_right_id IS NULL OR r.access_right_id = access_right_id);
END$$

DROP PROCEDURE IF EXISTS procUserGroupPossessesAccessRightInsert$$
CREATE PROCEDURE procUserGroupPossessesAccessRightInsert(IN user_group_id CHAR(36), IN access_right_id CHAR(36),
    IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO User_Group_Possesses_Access_Right (user_group_id, access_right_id, change_datetime, change_user_id)
    VALUES (user_group_id, access_right_id, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procUserGroupPossessesAccessRightModify$$
CREATE PROCEDURE procUserGroupPossessesAccessRightModify(IN user_group_id CHAR(36), IN access_right_id CHAR(36),
    IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    UPDATE User_Group_Possesses_Access_Right r
       SET r.change_datetime = NOW(), r.change_user_id = change_user_id
     WHERE r.user_group_id = user_group_id AND r.access_right_id = access_right_id;
END$$

DROP PROCEDURE IF EXISTS procUserGroupPossessesAccessRightDelete$$
CREATE PROCEDURE procUserGroupPossessesAccessRightDelete(IN user_group_id CHAR(36), IN access_right_id CHAR(36))
BEGIN
    DELETE r FROM User_Group_Possesses_Access_Right r
     WHERE r.user_group_id = user_group_id AND r.access_right_id = access_right_id;
END$$

-- ---------------------------------------------------------------------------------------------
-- Facilities, their protocols, facility groups (Facility, DacFacility, dacFacilityGroup)
-- ---------------------------------------------------------------------------------------------

-- procFacilityCreate: the facility and its Party row.
DROP PROCEDURE IF EXISTS procFacilityCreate$$
CREATE PROCEDURE procFacilityCreate(IN id CHAR(36), IN system_use_type CHAR(36), IN facilityName VARCHAR(102),
    IN preferred_locator CHAR(36), IN aggregate_site_id CHAR(36), IN alt_id VARCHAR(20), IN visibility SMALLINT,
    IN change_user_id VARCHAR(50), IN facilityType CHAR(36))
BEGIN
    INSERT INTO Party (id, is_person, system_use_type, party_name, aggregate_site_id, alt_id, visibility,
                       preferred_locator, deleted, entered_on, change_datetime, change_user_id)
    VALUES (id, 'N', system_use_type, facilityName, aggregate_site_id, alt_id, visibility,
            preferred_locator, 'N', NOW(), NOW(), change_user_id);
    INSERT INTO Facility (id, is_person, system_use_type, party_name, aggregate_site_id, alt_id, visibility,
                          preferred_locator, deleted, facility_type, entered_on, change_datetime, change_user_id)
    VALUES (id, 'N', system_use_type, facilityName, aggregate_site_id, alt_id, visibility,
            preferred_locator, 'N', facilityType, NOW(), NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procFacilityModify$$
CREATE PROCEDURE procFacilityModify(IN id CHAR(36), IN system_use_type CHAR(36), IN facilityName VARCHAR(102),
    IN preferred_locator CHAR(36), IN aggregate_site_id CHAR(36), IN alt_id VARCHAR(20), IN visibility SMALLINT,
    IN change_user_id VARCHAR(50), IN change_datetime DATETIME, IN facilityType CHAR(36))
BEGIN
    UPDATE Party p
       SET p.system_use_type = system_use_type, p.party_name = facilityName, p.preferred_locator = preferred_locator,
           p.aggregate_site_id = aggregate_site_id, p.alt_id = alt_id, p.visibility = visibility,
           p.change_datetime = NOW(), p.change_user_id = change_user_id
     WHERE p.id = id;
    UPDATE Facility f
       SET f.system_use_type = system_use_type, f.party_name = facilityName, f.preferred_locator = preferred_locator,
           f.aggregate_site_id = aggregate_site_id, f.alt_id = alt_id, f.visibility = visibility,
           f.facility_type = facilityType, f.change_datetime = NOW(), f.change_user_id = change_user_id
     WHERE f.id = id;
END$$

-- procFacilityRemove: marks the facility (and its party) deleted; its babies and history stay.
DROP PROCEDURE IF EXISTS procFacilityRemove$$
CREATE PROCEDURE procFacilityRemove(IN DeleteID CHAR(36))
BEGIN
    UPDATE Party p SET p.deleted = 'Y', p.change_datetime = NOW() WHERE p.id = DeleteID;
    UPDATE Facility f SET f.deleted = 'Y', f.change_datetime = NOW() WHERE f.id = DeleteID;
END$$

-- procIsDupFacilityName: retVal 1 when another facility has the name or the code (alt_id).
DROP PROCEDURE IF EXISTS procIsDupFacilityName$$
CREATE PROCEDURE procIsDupFacilityName(IN party_name VARCHAR(102), IN facility_id CHAR(36), IN alt_id VARCHAR(50), OUT retVal INT)
BEGIN
    SET retVal = IF(EXISTS (SELECT 1 FROM Facility f
                             WHERE NOT (f.id <=> facility_id)
                               AND COALESCE(f.deleted, 'N') <> 'Y'
                               AND (TRIM(f.party_name) = TRIM(party_name)
                                    OR (COALESCE(TRIM(alt_id), '') <> '' AND TRIM(f.alt_id) = TRIM(alt_id)))), 1, 0);
END$$

DROP PROCEDURE IF EXISTS procGetFacilityTypes$$
CREATE PROCEDURE procGetFacilityTypes()
BEGIN
    SELECT t.code, t.alt_code, t.description, t.date_obsoleted, t.visibility, t.list_order
      FROM Facility_Type t
     WHERE t.date_obsoleted IS NULL
     ORDER BY t.list_order, t.description;
END$$

DROP PROCEDURE IF EXISTS procProtocol4FacilitySelect$$
CREATE PROCEDURE procProtocol4FacilitySelect(IN facility_id CHAR(36))
BEGIN
    SELECT pf.facility_id, pf.protocol_id, p.protocol_name
      FROM Protocol_Used_By_Facility pf
      JOIN HTProtocol p ON p.id = pf.protocol_id
     WHERE pf.facility_id = facility_id
     ORDER BY p.list_order;
END$$

DROP PROCEDURE IF EXISTS procProtocol4FacilityCreate$$
CREATE PROCEDURE procProtocol4FacilityCreate(IN facility_id CHAR(36), IN protocol_id CHAR(36))
BEGIN
    INSERT INTO Protocol_Used_By_Facility (facility_id, protocol_id, change_datetime)
    VALUES (facility_id, protocol_id, NOW());
END$$

DROP PROCEDURE IF EXISTS procProtocol4FacilityUpdate$$
CREATE PROCEDURE procProtocol4FacilityUpdate(IN facility_id CHAR(36), IN protocol_id CHAR(36),
    IN Original_facility_id CHAR(36), IN Original_protocol_id CHAR(36))
BEGIN
    UPDATE Protocol_Used_By_Facility pf
       SET pf.facility_id = facility_id, pf.protocol_id = protocol_id, pf.change_datetime = NOW()
     WHERE pf.facility_id = Original_facility_id AND pf.protocol_id = Original_protocol_id;
END$$

DROP PROCEDURE IF EXISTS procProtocol4FacilityRemove$$
CREATE PROCEDURE procProtocol4FacilityRemove(IN Original_facility_id CHAR(36), IN Original_protocol_id CHAR(36))
BEGIN
    DELETE pf FROM Protocol_Used_By_Facility pf
     WHERE pf.facility_id = Original_facility_id AND pf.protocol_id = Original_protocol_id;
END$$

-- procFacilityGroupSelect: one group (id given) or all.
DROP PROCEDURE IF EXISTS procFacilityGroupSelect$$
CREATE PROCEDURE procFacilityGroupSelect(IN id CHAR(36))
BEGIN
    SELECT g.id, g.date_obsoleted, g.description, g.change_datetime, g.change_user_id
      FROM Facility_Group g
     WHERE id IS NULL OR g.id = id
     ORDER BY g.description;
END$$

DROP PROCEDURE IF EXISTS procFacilityGroupInsert$$
CREATE PROCEDURE procFacilityGroupInsert(IN id CHAR(36), IN date_obsoleted DATETIME, IN description VARCHAR(1024))
BEGIN
    INSERT INTO Facility_Group (id, date_obsoleted, description, change_datetime)
    VALUES (id, date_obsoleted, description, NOW());
END$$

DROP PROCEDURE IF EXISTS procFacilityGroupUpdate$$
CREATE PROCEDURE procFacilityGroupUpdate(IN id CHAR(36), IN date_obsoleted DATETIME, IN description VARCHAR(1024),
    IN Original_id CHAR(36))
BEGIN
    UPDATE Facility_Group g
       SET g.id = id, g.date_obsoleted = date_obsoleted, g.description = description, g.change_datetime = NOW()
     WHERE g.id = Original_id;
END$$

-- procFacilityGroupDelete: the group with its members and the users who use it.
DROP PROCEDURE IF EXISTS procFacilityGroupDelete$$
CREATE PROCEDURE procFacilityGroupDelete(IN id CHAR(36))
BEGIN
    DELETE fg FROM Facility_In_Group fg WHERE fg.group_id = id;
    DELETE ug FROM HT_User_Uses_Facility_Group ug WHERE ug.group_id = id;
    DELETE g FROM Facility_Group g WHERE g.id = id;
END$$

DROP PROCEDURE IF EXISTS procFacilityInGroupSelect$$
CREATE PROCEDURE procFacilityInGroupSelect(IN group_id CHAR(36), IN facility_id CHAR(36))
BEGIN
    SELECT fg.group_id, fg.facility_id, fg.change_datetime, fg.change_user_id
      FROM Facility_In_Group fg
     WHERE (group_id IS NULL OR fg.group_id = group_id)
       AND (facility_id IS NULL OR fg.facility_id = facility_id);
END$$

DROP PROCEDURE IF EXISTS procFacilityInGroupInsert$$
CREATE PROCEDURE procFacilityInGroupInsert(IN group_id CHAR(36), IN facility_id CHAR(36))
BEGIN
    INSERT INTO Facility_In_Group (group_id, facility_id, change_datetime) VALUES (group_id, facility_id, NOW());
END$$

DROP PROCEDURE IF EXISTS procFacilityInGroupUpdate$$
CREATE PROCEDURE procFacilityInGroupUpdate(IN group_id CHAR(36), IN facility_id CHAR(36),
    IN Original_facility_id CHAR(36), IN Original_group_id CHAR(36))
BEGIN
    UPDATE Facility_In_Group fg
       SET fg.group_id = group_id, fg.facility_id = facility_id, fg.change_datetime = NOW()
     WHERE fg.group_id = Original_group_id AND fg.facility_id = Original_facility_id;
END$$

DROP PROCEDURE IF EXISTS procFacilityInGroupDelete$$
CREATE PROCEDURE procFacilityInGroupDelete(IN Original_facility_id CHAR(36), IN Original_group_id CHAR(36))
BEGIN
    DELETE fg FROM Facility_In_Group fg
     WHERE fg.group_id = Original_group_id AND fg.facility_id = Original_facility_id;
END$$

-- procFacilitiesInGroup / procFacilitiesNotInGroup: the (not deleted) facilities in / not in the group.
DROP PROCEDURE IF EXISTS procFacilitiesInGroup$$
CREATE PROCEDURE procFacilitiesInGroup(IN facility_group_id CHAR(36))
BEGIN
    SELECT f.party_name, f.id
      FROM Facility f
     WHERE COALESCE(f.deleted, 'N') <> 'Y'
       AND EXISTS (SELECT 1 FROM Facility_In_Group fg WHERE fg.facility_id = f.id AND fg.group_id = facility_group_id)
     ORDER BY f.party_name;
END$$

DROP PROCEDURE IF EXISTS procFacilitiesNotInGroup$$
CREATE PROCEDURE procFacilitiesNotInGroup(IN facility_group_id CHAR(36))
BEGIN
    SELECT f.party_name, f.id
      FROM Facility f
     WHERE COALESCE(f.deleted, 'N') <> 'Y'
       AND NOT EXISTS (SELECT 1 FROM Facility_In_Group fg WHERE fg.facility_id = f.id AND fg.group_id = facility_group_id)
     ORDER BY f.party_name;
END$$

DROP PROCEDURE IF EXISTS procHTUserUsesFacilityGroupSelect$$
CREATE PROCEDURE procHTUserUsesFacilityGroupSelect(IN group_id CHAR(36), IN user_id CHAR(36))
BEGIN
    SELECT ug.group_id, ug.user_id, ug.change_datetime, ug.change_user_id
      FROM HT_User_Uses_Facility_Group ug
     WHERE (group_id IS NULL OR ug.group_id = group_id)
       AND (user_id IS NULL OR ug.user_id = user_id);
END$$

DROP PROCEDURE IF EXISTS procHTUserUsesFacilityGroupInsert$$
CREATE PROCEDURE procHTUserUsesFacilityGroupInsert(IN group_id CHAR(36), IN user_id CHAR(36))
BEGIN
    INSERT INTO HT_User_Uses_Facility_Group (group_id, user_id, change_datetime) VALUES (group_id, user_id, NOW());
END$$

DROP PROCEDURE IF EXISTS procHTUserUsesFacilityGroupUpdate$$
CREATE PROCEDURE procHTUserUsesFacilityGroupUpdate(IN group_id CHAR(36), IN user_id CHAR(36),
    IN Original_group_id CHAR(36), IN Original_user_id CHAR(36))
BEGIN
    UPDATE HT_User_Uses_Facility_Group ug
       SET ug.group_id = group_id, ug.user_id = user_id, ug.change_datetime = NOW()
     WHERE ug.group_id = Original_group_id AND ug.user_id = Original_user_id;
END$$

DROP PROCEDURE IF EXISTS procHTUserUsesFacilityGroupDelete$$
CREATE PROCEDURE procHTUserUsesFacilityGroupDelete(IN Original_group_id CHAR(36), IN Original_user_id CHAR(36))
BEGIN
    DELETE ug FROM HT_User_Uses_Facility_Group ug
     WHERE ug.group_id = Original_group_id AND ug.user_id = Original_user_id;
END$$

-- procViewChangeLog: the changes to the babies of the facility (or facility group) between the
-- two dates, newest first. The first eight columns are the ones 008's audit grid labels (Entity,
-- Type, Field Changed, Previous Value, Changed Value, Date, Change User, Previous User).
DROP PROCEDURE IF EXISTS procViewChangeLog$$
CREATE PROCEDURE procViewChangeLog(IN g_or_f_id CHAR(36), IN oldestdate DATETIME, IN newestdate DATETIME)
BEGIN
    SELECT p.party_name,
           IF(c.test_id IS NOT NULL, 'Test', IF(EXISTS (SELECT 1 FROM Baby b WHERE b.id = c.party_id), 'Baby', 'Person')) AS type,
           c.change_field, c.original_value, c.new_value, c.change_datetime, c.change_user_id, c.orig_change_user,
           c.id, c.party_id, c.test_id
      FROM Change_Log c
      LEFT JOIN Party p ON p.id = c.party_id
     WHERE (oldestdate IS NULL OR c.change_datetime >= oldestdate)
       AND (newestdate IS NULL OR c.change_datetime <= newestdate)
       AND (g_or_f_id IS NULL
            OR EXISTS (SELECT 1 FROM Party_Known_To_Facility k
                        WHERE k.party_id = c.party_id
                          AND (k.facility_id = g_or_f_id
                               OR k.facility_id IN (SELECT fg.facility_id FROM Facility_In_Group fg WHERE fg.group_id = g_or_f_id))))
     ORDER BY c.change_datetime DESC;
END$$

-- procViewViewLog: the baby records users viewed, same filter as procViewChangeLog.
DROP PROCEDURE IF EXISTS procViewViewLog$$
CREATE PROCEDURE procViewViewLog(IN g_or_f_id CHAR(36), IN oldestdate DATETIME, IN newestdate DATETIME)
BEGIN
    SELECT v.id, v.baby_id AS party_id, p.party_name, v.view_description, v.view_datetime AS change_datetime,
           u.username AS change_user_id, v.ht_user_id
      FROM View_Log v
      LEFT JOIN Party p ON p.id = v.baby_id
      LEFT JOIN HT_User u ON u.id = v.ht_user_id
     WHERE (oldestdate IS NULL OR v.view_datetime >= oldestdate)
       AND (newestdate IS NULL OR v.view_datetime <= newestdate)
       AND (g_or_f_id IS NULL
            OR EXISTS (SELECT 1 FROM Party_Known_To_Facility k
                        WHERE k.party_id = v.baby_id
                          AND (k.facility_id = g_or_f_id
                               OR k.facility_id IN (SELECT fg.facility_id FROM Facility_In_Group fg WHERE fg.group_id = g_or_f_id))))
     ORDER BY v.view_datetime DESC;
END$$

-- ---------------------------------------------------------------------------------------------
-- People known to facilities (Facility, MedicalPersons)
-- ---------------------------------------------------------------------------------------------

-- procGetSystemPerson: the people (and organisations) of the system use type known to the
-- facility (all facilities when none is given).
DROP PROCEDURE IF EXISTS procGetSystemPerson$$
CREATE PROCEDURE procGetSystemPerson(IN system_use_type CHAR(36), IN facility_id CHAR(36))
BEGIN
    SELECT p.id, p.is_person, p.first_name, p.last_name, p.middle_names, p.organization, p.party_name,
           p.alt_id, p.system_use_type,
           COALESCE(NULLIF(TRIM(CONCAT_WS(' ', p.first_name, p.last_name)), ''), p.organization, p.party_name) AS FullName
      FROM Person p
     WHERE p.system_use_type = system_use_type
       AND COALESCE(p.deleted, 'N') <> 'Y'
       AND (facility_id IS NULL OR facility_id = '00000000-0000-0000-0000-000000000000'
            OR EXISTS (SELECT 1 FROM Party_Known_To_Facility k WHERE k.party_id = p.id AND k.facility_id = facility_id))
     ORDER BY p.last_name, p.first_name, p.party_name;
END$$

-- procGetMedicalPersons: the people of the system use type known to the facility, and its
-- organizations (procPartyInsert: a Party row alone).
DROP PROCEDURE IF EXISTS procGetMedicalPersons$$
CREATE PROCEDURE procGetMedicalPersons(IN facility_id CHAR(36), IN sys_use_type CHAR(36))
BEGIN
    SELECT p.id, p.is_person, p.first_name, p.last_name, p.middle_names, p.organization, p.party_name,
           p.alt_id, p.system_use_type, p.job_title, p.visibility,
           IF(IFNULL(p.is_person, 'Y') = 'Y', 'Person', 'Organization') AS database_table,
           COALESCE(NULLIF(TRIM(CONCAT_WS(' ', p.first_name, p.last_name)), ''), p.organization, p.party_name) AS FullName
      FROM Person p
     WHERE (sys_use_type IS NULL OR p.system_use_type = sys_use_type)
       AND COALESCE(p.deleted, 'N') <> 'Y'
       AND EXISTS (SELECT 1 FROM Party_Known_To_Facility k WHERE k.party_id = p.id AND k.facility_id = facility_id)
    UNION ALL
    SELECT o.id, o.is_person, NULL, NULL, NULL, NULL, o.party_name, o.alt_id, o.system_use_type, NULL, o.visibility,
           'Organization', o.party_name
      FROM Party o
     WHERE o.is_person = 'N' AND o.system_use_type = sys_use_type AND COALESCE(o.deleted, 'N') <> 'Y'
       AND NOT EXISTS (SELECT 1 FROM Person pe WHERE pe.id = o.id)
       AND EXISTS (SELECT 1 FROM Party_Known_To_Facility k WHERE k.party_id = o.id AND k.facility_id = facility_id)
     ORDER BY last_name, first_name, party_name;
END$$

-- procSystemPersonList: the medical people known to the facility (or to the facilities of the
-- group) and the facilities, with their use type: the "SPL" list of the fix screen.
-- view_id is the caller's, else the merge view of the row (System_Person 38, Facility 5).
-- generated_only 'Y' keeps only rows an import made up (name with "Generate", short, or equal to
-- the alternate id).
DROP PROCEDURE IF EXISTS procSystemPersonList$$
CREATE PROCEDURE procSystemPersonList(IN g_or_f_id CHAR(36), IN user_id CHAR(36), IN is_facility_group VARCHAR(1),
    IN generated_only VARCHAR(1), IN optional_view_id SMALLINT)
BEGIN
    SELECT x.id, x.party_name, x.alt_id, x.system_use_type, t.description AS use_type_desc,
           COALESCE(optional_view_id, IF(x.tablename = 'Facility', 5, 38)) AS view_id, x.tablename, x.last_name, x.first_name
      FROM (SELECT p.id, p.party_name, p.alt_id, p.system_use_type, 'Person' AS tablename, p.last_name, p.first_name
              FROM Person p
             WHERE COALESCE(p.deleted, 'N') <> 'Y' AND p.system_use_type IS NOT NULL
               AND EXISTS (SELECT 1 FROM Party_Known_To_Facility k
                            WHERE k.party_id = p.id
                              AND (k.facility_id = g_or_f_id
                                   OR (is_facility_group = 'Y' AND k.facility_id IN
                                       (SELECT fg.facility_id FROM Facility_In_Group fg WHERE fg.group_id = g_or_f_id))))
            UNION ALL
            SELECT f.id, f.party_name, f.alt_id, f.system_use_type, 'Facility', NULL, NULL
              FROM Facility f
             WHERE COALESCE(f.deleted, 'N') <> 'Y') x
      LEFT JOIN System_Use_Type t ON t.code = x.system_use_type
     WHERE COALESCE(generated_only, 'N') <> 'Y'
        OR x.party_name LIKE '%Generate%' OR CHAR_LENGTH(COALESCE(x.party_name, '')) < 5
        OR x.last_name = x.alt_id OR x.first_name = x.alt_id
     ORDER BY x.tablename, x.party_name;
END$$

-- procCreatePartyRoleForFacility: makes the party known to the facility (or to every facility
-- of the group), with the contact role when one is given.
DROP PROCEDURE IF EXISTS procCreatePartyRoleForFacility$$
CREATE PROCEDURE procCreatePartyRoleForFacility(IN party_id CHAR(36), IN g_or_f_id CHAR(36), IN role CHAR(36), IN change_user_id VARCHAR(50))
BEGIN
    IF role IS NOT NULL THEN
        INSERT INTO Contact_Role (contact_id, for_party_id, contact_role_type, role_start, change_datetime, change_user_id)
        SELECT party_id, f.id, role, NOW(), NOW(), change_user_id
          FROM Facility f
         WHERE (f.id = g_or_f_id OR f.id IN (SELECT fg.facility_id FROM Facility_In_Group fg WHERE fg.group_id = g_or_f_id))
           AND NOT EXISTS (SELECT 1 FROM Contact_Role cr WHERE cr.contact_id = party_id AND cr.for_party_id = f.id
                              AND cr.contact_role_type = role AND cr.role_end IS NULL);
    END IF;
    INSERT IGNORE INTO Party_Known_To_Facility (party_id, facility_id, change_datetime, change_user_id)
    SELECT party_id, f.id, NOW(), change_user_id
      FROM Facility f
     WHERE f.id = g_or_f_id OR f.id IN (SELECT fg.facility_id FROM Facility_In_Group fg WHERE fg.group_id = g_or_f_id);
END$$

-- procRemovePartyFromFacility: the party is no longer known to the facility (or the facilities of
-- the group) and its roles there end, as long as it stays known to another facility.
DROP PROCEDURE IF EXISTS procRemovePartyFromFacility$$
CREATE PROCEDURE procRemovePartyFromFacility(IN party_id CHAR(36), IN facility_Id CHAR(36))
BEGIN
    IF EXISTS (SELECT 1 FROM Party_Known_To_Facility k
                WHERE k.party_id = party_id AND k.facility_id <> facility_Id
                  AND k.facility_id NOT IN (SELECT fg.facility_id FROM Facility_In_Group fg WHERE fg.group_id = facility_Id)) THEN
        UPDATE Contact_Role cr
           SET cr.role_end = NOW(), cr.change_datetime = NOW()
         WHERE cr.contact_id = party_id AND cr.role_end IS NULL
           AND (cr.for_party_id = facility_Id
                OR cr.for_party_id IN (SELECT fg.facility_id FROM Facility_In_Group fg WHERE fg.group_id = facility_Id));
        DELETE k FROM Party_Known_To_Facility k
         WHERE k.party_id = party_id
           AND (k.facility_id = facility_Id
                OR k.facility_id IN (SELECT fg.facility_id FROM Facility_In_Group fg WHERE fg.group_id = facility_Id));
    END IF;
END$$

-- ---------------------------------------------------------------------------------------------
-- Code tables (CodeTable, DacCodeTable, procCodeListSelect). TableName must name a table of this
-- database with a code column; values go in as parameters. Text arrives with its quotes doubled
-- (Common.SQLText for storage) and is stored with single quotes.
-- ---------------------------------------------------------------------------------------------

DROP FUNCTION IF EXISTS funcCodeTableName$$
CREATE FUNCTION funcCodeTableName(TableName VARCHAR(100)) RETURNS VARCHAR(100)
READS SQL DATA
BEGIN
    DECLARE t VARCHAR(100);
    SELECT c.TABLE_NAME INTO t
      FROM information_schema.COLUMNS c
     WHERE c.TABLE_SCHEMA = DATABASE() AND c.TABLE_NAME = TableName AND c.COLUMN_NAME = 'code'
     LIMIT 1;
    IF t IS NULL THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Unknown code table';
    END IF;
    RETURN CONCAT('`', t, '`');
END$$

-- procCodeListSelect: the codes offered for new data entry (shown, not obsoleted), in list order.
DROP PROCEDURE IF EXISTS procCodeListSelect$$
CREATE PROCEDURE procCodeListSelect(IN TableName VARCHAR(100))
BEGIN
    SET @ct_sql = CONCAT('SELECT t.code, t.description, t.alt_code, t.list_order FROM ', funcCodeTableName(TableName),
                         ' t WHERE t.date_obsoleted IS NULL AND t.visibility <> 0 ORDER BY t.list_order, t.description');
    PREPARE ct_stmt FROM @ct_sql;
    EXECUTE ct_stmt;
    DEALLOCATE PREPARE ct_stmt;
END$$

-- procCodeTableSelect: every row of the code table, obsoleted ones too.
DROP PROCEDURE IF EXISTS procCodeTableSelect$$
CREATE PROCEDURE procCodeTableSelect(IN TableName VARCHAR(100))
BEGIN
    SET @ct_sql = CONCAT('SELECT t.code, t.alt_code, t.description, t.date_obsoleted, t.visibility, t.change_datetime, t.change_user_id FROM ',
                         funcCodeTableName(TableName), ' t ORDER BY t.list_order, t.description');
    PREPARE ct_stmt FROM @ct_sql;
    EXECUTE ct_stmt;
    DEALLOCATE PREPARE ct_stmt;
END$$

DROP PROCEDURE IF EXISTS procCodeTableInsert$$
CREATE PROCEDURE procCodeTableInsert(IN code CHAR(36), IN alt_code VARCHAR(20), IN description VARCHAR(1024),
    IN date_obsoleted DATETIME, IN visibility SMALLINT, IN TableName VARCHAR(100))
BEGIN
    SET @ct_sql = CONCAT('INSERT INTO ', funcCodeTableName(TableName),
                         ' (code, alt_code, description, date_obsoleted, visibility, list_order, change_datetime)',
                         ' SELECT ?, ?, ?, ?, ?, COALESCE(MAX(list_order), 0) + 1, NOW() FROM ', funcCodeTableName(TableName));
    SET @ct_code = code, @ct_alt = REPLACE(alt_code, '''''', ''''), @ct_desc = REPLACE(description, '''''', ''''),
        @ct_obs = date_obsoleted, @ct_vis = visibility;
    PREPARE ct_stmt FROM @ct_sql;
    EXECUTE ct_stmt USING @ct_code, @ct_alt, @ct_desc, @ct_obs, @ct_vis;
END$$

DROP PROCEDURE IF EXISTS procCodeTableModify$$
CREATE PROCEDURE procCodeTableModify(IN code CHAR(36), IN alt_code VARCHAR(20), IN description VARCHAR(1024),
    IN date_obsoleted DATETIME, IN visibility SMALLINT, IN TableName VARCHAR(100), IN change_datetime DATETIME,
    IN change_user_id VARCHAR(50))
BEGIN
    SET @ct_sql = CONCAT('UPDATE ', funcCodeTableName(TableName),
                         ' SET alt_code = ?, description = ?, date_obsoleted = ?, visibility = ?, change_datetime = NOW(), change_user_id = ?',
                         ' WHERE code = ?');
    SET @ct_code = code, @ct_alt = REPLACE(alt_code, '''''', ''''), @ct_desc = REPLACE(description, '''''', ''''),
        @ct_obs = date_obsoleted, @ct_vis = visibility, @ct_user = change_user_id;
    PREPARE ct_stmt FROM @ct_sql;
    EXECUTE ct_stmt USING @ct_alt, @ct_desc, @ct_obs, @ct_vis, @ct_user, @ct_code;
END$$

DROP PROCEDURE IF EXISTS procCodeTableDelete$$
CREATE PROCEDURE procCodeTableDelete(IN code CHAR(36), IN TableName VARCHAR(100))
BEGIN
    SET @ct_sql = CONCAT('DELETE FROM ', funcCodeTableName(TableName), ' WHERE code = ?');
    SET @ct_code = code;
    PREPARE ct_stmt FROM @ct_sql;
    EXECUTE ct_stmt USING @ct_code;
END$$

-- procCodeTableDupCheck: exists 'Y' when another row of the table has the description or the
-- alternate code.
DROP PROCEDURE IF EXISTS procCodeTableDupCheck$$
CREATE PROCEDURE procCodeTableDupCheck(IN code CHAR(36), IN TableName VARCHAR(100), IN description VARCHAR(1024),
    IN alt_code VARCHAR(20), OUT `exists` CHAR(1))
BEGIN
    SET @ct_sql = CONCAT('SELECT IF(COUNT(*) > 0, ''Y'', ''N'') INTO @ct_exists FROM ', funcCodeTableName(TableName),
                         ' WHERE NOT (code <=> ?) AND (description = ? OR (? IS NOT NULL AND alt_code = ?))');
    SET @ct_code = code, @ct_desc = REPLACE(description, '''''', ''''), @ct_alt = REPLACE(alt_code, '''''', '''');
    PREPARE ct_stmt FROM @ct_sql;
    EXECUTE ct_stmt USING @ct_code, @ct_desc, @ct_alt, @ct_alt;
    DEALLOCATE PREPARE ct_stmt;
    SET `exists` = @ct_exists;
END$$

DROP PROCEDURE IF EXISTS procWorldLanguageSelect$$
CREATE PROCEDURE procWorldLanguageSelect()
BEGIN
    SELECT w.code, w.alt_code, w.description, w.date_obsoleted, w.visibility, w.list_order
      FROM World_Language w
     WHERE w.date_obsoleted IS NULL
     ORDER BY w.list_order, w.description;
END$$

-- ---------------------------------------------------------------------------------------------
-- HT parameters (DacHTParameter)
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procHTParameterList$$
CREATE PROCEDURE procHTParameterList(IN code CHAR(36))
BEGIN
    SELECT p.system_wide_default, p.code, p.task_area, p.param_name, p.task, p.description, p.site_settable,
           p.user_settable, p.group_settable, p.change_datetime, p.change_user_id, p.facility_settable,
           p.data_domain, p.UIentry_type
      FROM HT_Parameter p
     WHERE code IS NULL OR p.code = code
     ORDER BY p.task_area, p.param_name;
END$$

DROP PROCEDURE IF EXISTS procHTParameterInsert$$
CREATE PROCEDURE procHTParameterInsert(IN system_wide_default VARCHAR(2000), IN code CHAR(36), IN task_area VARCHAR(256),
    IN param_name VARCHAR(100), IN task VARCHAR(100), IN description VARCHAR(1024), IN site_settable VARCHAR(50),
    IN user_settable VARCHAR(50), IN group_settable VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    INSERT INTO HT_Parameter (system_wide_default, code, task_area, param_name, task, description, site_settable,
                              user_settable, group_settable, change_datetime, change_user_id)
    VALUES (system_wide_default, code, task_area, param_name, task, description, site_settable,
            user_settable, group_settable, NOW(), change_user_id);
END$$

DROP PROCEDURE IF EXISTS procHTParameterUpdate$$
CREATE PROCEDURE procHTParameterUpdate(IN system_wide_default VARCHAR(2000), IN code CHAR(36), IN task_area VARCHAR(256),
    IN param_name VARCHAR(100), IN task VARCHAR(100), IN description VARCHAR(1024), IN site_settable VARCHAR(50),
    IN user_settable VARCHAR(50), IN group_settable VARCHAR(50), IN change_datetime DATETIME, IN change_user_id VARCHAR(50))
BEGIN
    UPDATE HT_Parameter p
       SET p.system_wide_default = system_wide_default, p.task_area = task_area, p.param_name = param_name,
           p.task = task, p.description = description, p.site_settable = site_settable,
           p.user_settable = user_settable, p.group_settable = group_settable,
           p.change_datetime = NOW(), p.change_user_id = change_user_id
     WHERE p.code = code;
END$$

DROP PROCEDURE IF EXISTS procHTParameterDelete$$
CREATE PROCEDURE procHTParameterDelete(IN code CHAR(36))
BEGIN
    DELETE p FROM HT_Parameter p WHERE p.code = code;
END$$

-- ---------------------------------------------------------------------------------------------
-- Equipment (DacEquipment)
-- ---------------------------------------------------------------------------------------------

-- procEquipTypeList: the equipment types, the program's and the user-defined ones.
DROP PROCEDURE IF EXISTS procEquipTypeList$$
CREATE PROCEDURE procEquipTypeList()
BEGIN
    SELECT t.ID, t.Data_Model_Used, t.Equip_Type_Name, t.list_order, t.date_obsoleted, t.Visability,
           t.Executable_Path, t.Exe_Handle, t.file_name, t.version, t.import_alias, t.uses_merge_level,
           'N' AS is_user_defined
      FROM Equipment_Type t
    UNION ALL
    SELECT c.ID, c.Data_Model_Used, c.Equip_Type_Name, c.list_order, c.date_obsoleted, c.Visability,
           c.Executable_Path, c.Exe_Handle, c.file_name, c.version, c.import_alias, c.uses_merge_level,
           'Y'
      FROM Equipment_Type_Custom c
     ORDER BY list_order, Equip_Type_Name;
END$$

-- procEquipmentList: the equipment used at the facility (by id, or by name), or at the
-- facilities the user works in when no facility is given, or all of it when nothing is given.
DROP PROCEDURE IF EXISTS procEquipmentList$$
CREATE PROCEDURE procEquipmentList(IN used_at_facility_id CHAR(36), IN user_name VARCHAR(50), IN facility_name VARCHAR(102))
BEGIN
    SELECT e.ID, e.Equipment_Type, e.EquipmentName, e.SerialNumber, e.ModelName, e.execution_parameters,
           e.File_Location, user_name AS user_name, t.Equip_Type_Name AS EquipType, u.facility_id AS used_at_facility_id,
           e.change_user_id, t.uses_merge_level, u.protocol_at_facility AS protocol_for_facility,
           u.protocol_at_facility, t.file_name,
           CONCAT(COALESCE(e.EquipmentName, ''), ' (', COALESCE(t.Equip_Type_Name, ''), ')') AS NiceEquipName
      FROM Equipment e
      JOIN Equipment_Used_At_Facility u ON u.equip_id = e.ID
      JOIN Facility f ON f.id = u.facility_id
      LEFT JOIN (SELECT ID, Equip_Type_Name, uses_merge_level, file_name FROM Equipment_Type
                 UNION ALL
                 SELECT ID, Equip_Type_Name, uses_merge_level, file_name FROM Equipment_Type_Custom) t ON t.ID = e.Equipment_Type
     WHERE (used_at_facility_id IS NOT NULL AND u.facility_id = used_at_facility_id)
        OR (used_at_facility_id IS NULL AND facility_name IS NOT NULL AND f.party_name = facility_name)
        OR (used_at_facility_id IS NULL AND facility_name IS NULL AND user_name IS NULL)
        OR (used_at_facility_id IS NULL AND facility_name IS NULL
            AND EXISTS (SELECT 1 FROM Contact_Role cr JOIN HT_User h ON h.id = cr.contact_id
                         WHERE h.username = user_name AND cr.for_party_id = u.facility_id AND cr.role_end IS NULL))
     ORDER BY e.EquipmentName;
END$$

-- procEquipmentCreate: the equipment (a new ID when none is given) and its use at the facility.
DROP PROCEDURE IF EXISTS procEquipmentCreate$$
CREATE PROCEDURE procEquipmentCreate(IN ID INT, IN Equipment_Type INT, IN EquipmentName VARCHAR(50), IN SerialNumber VARCHAR(50),
    IN ModelName VARCHAR(50), IN execution_parameters VARCHAR(400), IN File_Location VARCHAR(1000),
    IN Used_At_Facility CHAR(36), IN user_name VARCHAR(50))
BEGIN
    DECLARE new_id INT;
    SET new_id = IF(ID IS NULL OR ID <= 0, (SELECT COALESCE(MAX(x.ID), 0) + 1 FROM Equipment x), ID);
    INSERT INTO Equipment (ID, Equipment_Type, EquipmentName, SerialNumber, ModelName, execution_parameters,
                           File_Location, change_datetime, change_user_id)
    VALUES (new_id, Equipment_Type, EquipmentName, SerialNumber, ModelName, execution_parameters,
            File_Location, NOW(), user_name);
    INSERT INTO Equipment_Used_At_Facility (equip_id, facility_id, change_datetime, change_user_id)
    VALUES (new_id, Used_At_Facility, NOW(), user_name);
END$$

DROP PROCEDURE IF EXISTS procEquipmentModify$$
CREATE PROCEDURE procEquipmentModify(IN ID INT, IN Equipment_Type INT, IN EquipmentName VARCHAR(50), IN SerialNumber VARCHAR(50),
    IN ModelName VARCHAR(50), IN execution_parameters VARCHAR(400), IN File_Location VARCHAR(1000), IN user_name VARCHAR(50))
BEGIN
    UPDATE Equipment e
       SET e.Equipment_Type = Equipment_Type, e.EquipmentName = EquipmentName, e.SerialNumber = SerialNumber,
           e.ModelName = ModelName, e.execution_parameters = execution_parameters, e.File_Location = File_Location,
           e.change_datetime = NOW(), e.change_user_id = user_name
     WHERE e.ID = ID;
END$$

-- procEquipmentDelete: the equipment is no longer used at the facility; equipment no other
-- facility uses goes too.
DROP PROCEDURE IF EXISTS procEquipmentDelete$$
CREATE PROCEDURE procEquipmentDelete(IN Original_ID INT, IN facility_id CHAR(36))
BEGIN
    DELETE e FROM Equipment e
     WHERE e.ID = Original_ID
       AND NOT EXISTS (SELECT 1 FROM Equipment_Used_At_Facility u
                        WHERE u.equip_id = Original_ID AND NOT (u.facility_id <=> facility_id));
    DELETE u FROM Equipment_Used_At_Facility u
     WHERE u.equip_id = Original_ID AND (facility_id IS NULL OR u.facility_id = facility_id);
END$$

-- ---------------------------------------------------------------------------------------------
-- Nursery groups (NurseryGroup: text calls with literal arguments). The nurseries are the
-- Nursery_Level codes.
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procNurseryGroupSelect$$
CREATE PROCEDURE procNurseryGroupSelect()
BEGIN
    SELECT g.id, g.date_obsoleted, g.description
      FROM Nursery_Group g
     ORDER BY g.description;
END$$

-- date_obsoleted comes as the program's date text (e.g. 12/31/2026 12:00:00 AM) or NULL.
DROP PROCEDURE IF EXISTS procNurseryGroupInsert$$
CREATE PROCEDURE procNurseryGroupInsert(IN id CHAR(36), IN date_obsoleted VARCHAR(40), IN description VARCHAR(1024))
BEGIN
    INSERT INTO Nursery_Group (id, date_obsoleted, description, change_datetime)
    VALUES (id, funcTextToDate(date_obsoleted), description, NOW());
END$$

DROP PROCEDURE IF EXISTS procNurseryGroupUpdate$$
CREATE PROCEDURE procNurseryGroupUpdate(IN id CHAR(36), IN date_obsoleted VARCHAR(40), IN description VARCHAR(1024))
BEGIN
    UPDATE Nursery_Group g
       SET g.date_obsoleted = funcTextToDate(date_obsoleted), g.description = description, g.change_datetime = NOW()
     WHERE g.id = id;
END$$

DROP PROCEDURE IF EXISTS procNurseryGroupDelete$$
CREATE PROCEDURE procNurseryGroupDelete(IN id CHAR(36))
BEGIN
    DELETE n FROM Nursery_In_Group n WHERE n.group_id = id;
    DELETE g FROM Nursery_Group g WHERE g.id = id;
END$$

DROP PROCEDURE IF EXISTS procNurseryInGroupInsert$$
CREATE PROCEDURE procNurseryInGroupInsert(IN nursery_id CHAR(36), IN group_id CHAR(36))
BEGIN
    INSERT INTO Nursery_In_Group (group_id, nursery_id, change_datetime) VALUES (group_id, nursery_id, NOW());
END$$

DROP PROCEDURE IF EXISTS procNurseryInGroupDelete$$
CREATE PROCEDURE procNurseryInGroupDelete(IN nursery_id CHAR(36), IN group_id CHAR(36))
BEGIN
    DELETE n FROM Nursery_In_Group n WHERE n.group_id = group_id AND n.nursery_id = nursery_id;
END$$

DROP PROCEDURE IF EXISTS procNurseriesInGroup$$
CREATE PROCEDURE procNurseriesInGroup(IN group_id CHAR(36))
BEGIN
    SELECT l.code AS id, l.description AS NurseryDescription
      FROM Nursery_Level l
     WHERE EXISTS (SELECT 1 FROM Nursery_In_Group n WHERE n.nursery_id = l.code AND n.group_id = group_id)
     ORDER BY l.list_order, l.description;
END$$

DROP PROCEDURE IF EXISTS procNurseriesNotInGroup$$
CREATE PROCEDURE procNurseriesNotInGroup(IN group_id CHAR(36))
BEGIN
    SELECT l.code AS id, l.description AS NurseryDescription
      FROM Nursery_Level l
     WHERE l.date_obsoleted IS NULL
       AND NOT EXISTS (SELECT 1 FROM Nursery_In_Group n WHERE n.nursery_id = l.code AND n.group_id = group_id)
     ORDER BY l.list_order, l.description;
END$$

-- funcTextToDate: a date as the program writes it into text calls (m/d/yyyy with or without a
-- time, yyyy-mm-dd, or yyyymmdd with or without a time), NULL for NULL or empty text. Each form is
-- read by its own pattern: a STR_TO_DATE that fails raises an error here rather than giving NULL.
DROP FUNCTION IF EXISTS funcTextToDate$$
CREATE FUNCTION funcTextToDate(t VARCHAR(40)) RETURNS DATETIME
DETERMINISTIC
BEGIN
    DECLARE s VARCHAR(40) DEFAULT TRIM(t);
    IF s IS NULL OR s = '' THEN RETURN NULL; END IF;
    IF s REGEXP '^[0-9]{8}( |$)' THEN SET s = CONCAT(LEFT(s, 4), '-', SUBSTRING(s, 5, 2), '-', SUBSTRING(s, 7)); END IF;
    IF s REGEXP '^[0-9]{4}-' THEN RETURN CAST(s AS DATETIME); END IF;
    IF s REGEXP '[AaPp][Mm]$' THEN RETURN STR_TO_DATE(s, '%m/%d/%Y %r'); END IF;
    IF s REGEXP ':' THEN RETURN STR_TO_DATE(s, '%m/%d/%Y %T'); END IF;
    RETURN STR_TO_DATE(s, '%m/%d/%Y');
END$$

-- ---------------------------------------------------------------------------------------------
-- External links (DacExternalLinks)
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procExternalLinkSelect$$
CREATE PROCEDURE procExternalLinkSelect(IN g_or_f_id CHAR(36))
BEGIN
    SELECT l.ID, l.Link_Name, l.Link_URL, l.Baby_ID_Parameter_Name, l.Additional_parameters, l.g_or_f_id,
           l.change_datetime, l.change_user_id, l.list_order
      FROM External_Link l
     WHERE g_or_f_id IS NULL OR l.g_or_f_id = g_or_f_id
     ORDER BY l.list_order, l.Link_Name;
END$$

DROP PROCEDURE IF EXISTS procExternalLinkInsertUpdate$$
CREATE PROCEDURE procExternalLinkInsertUpdate(IN id CHAR(36), IN link_name VARCHAR(100), IN Link_URL VARCHAR(400),
    IN Baby_ID_Parameter_Name VARCHAR(50), IN Additional_parameters VARCHAR(100), IN g_or_f_id CHAR(36),
    IN change_user_id VARCHAR(50), IN list_order INT)
BEGIN
    INSERT INTO External_Link (ID, Link_Name, Link_URL, Baby_ID_Parameter_Name, Additional_parameters, g_or_f_id,
                               change_datetime, change_user_id, list_order)
    VALUES (id, link_name, Link_URL, Baby_ID_Parameter_Name, Additional_parameters, g_or_f_id,
            NOW(), change_user_id, list_order)
    ON DUPLICATE KEY UPDATE Link_Name = VALUES(Link_Name), Link_URL = VALUES(Link_URL),
           Baby_ID_Parameter_Name = VALUES(Baby_ID_Parameter_Name), Additional_parameters = VALUES(Additional_parameters),
           g_or_f_id = VALUES(g_or_f_id), change_datetime = NOW(), change_user_id = VALUES(change_user_id),
           list_order = VALUES(list_order);
END$$

DROP PROCEDURE IF EXISTS procExternalLinkDelete$$
CREATE PROCEDURE procExternalLinkDelete(IN id CHAR(36))
BEGIN
    DELETE l FROM External_Link l WHERE l.ID = id;
END$$

-- ---------------------------------------------------------------------------------------------
-- Form settings (SettingStateManager, 008 SettingsManager/SettingsRetriver, 006 user-defined
-- reports): a form's saved state, per form, facility (or group) and user.
-- ---------------------------------------------------------------------------------------------

-- procInsertOrUpdateFormSetting: saves the content under id (a new id when id is NULL) and
-- hands the id back.
DROP PROCEDURE IF EXISTS procInsertOrUpdateFormSetting$$
CREATE PROCEDURE procInsertOrUpdateFormSetting(IN g_or_f_id CHAR(36), IN user_id CHAR(36), IN form_id INT,
    IN content LONGBLOB, INOUT id CHAR(36), IN name VARCHAR(100))
BEGIN
    IF id IS NULL THEN
        SET id = master.newid();
    END IF;
    INSERT INTO Form_Settings (id, form_id, g_or_f_id, user_id, name, content, change_datetime)
    VALUES (id, form_id, g_or_f_id, user_id, name, content, NOW())
    ON DUPLICATE KEY UPDATE form_id = VALUES(form_id), g_or_f_id = VALUES(g_or_f_id), user_id = VALUES(user_id),
           name = COALESCE(VALUES(name), name), content = VALUES(content), change_datetime = NOW();
END$$

-- procGetSettingRequestForForm: the setting asked for by id; without one, the newest setting of
-- the form for that facility (or group) and user (its name also as setting_name, as SettingsManager reads it).
DROP PROCEDURE IF EXISTS procGetSettingRequestForForm$$
CREATE PROCEDURE procGetSettingRequestForForm(IN setting_id CHAR(36), IN g_or_f_id CHAR(36), IN user_id CHAR(36), IN form_id INT)
BEGIN
    SELECT s.id, s.form_id, s.g_or_f_id, s.user_id, s.name, s.name AS setting_name, s.content, s.change_datetime
      FROM Form_Settings s
     WHERE (setting_id IS NOT NULL AND s.id = setting_id)
        OR (setting_id IS NULL AND (form_id IS NULL OR s.form_id = form_id)
            AND s.g_or_f_id <=> g_or_f_id AND s.user_id <=> user_id)
     ORDER BY s.change_datetime DESC
     LIMIT 1;
END$$

-- procGetAllSettingsForForm: the saved settings of the form (user-defined reports and the like).
DROP PROCEDURE IF EXISTS procGetAllSettingsForForm$$
CREATE PROCEDURE procGetAllSettingsForForm(IN form_id INT)
BEGIN
    SELECT s.id, s.form_id, s.g_or_f_id, s.user_id, s.name, s.change_datetime
      FROM Form_Settings s
     WHERE s.form_id = form_id
     ORDER BY s.name;
END$$

DROP PROCEDURE IF EXISTS procDeleteFormSetting$$
CREATE PROCEDURE procDeleteFormSetting(IN setting_id CHAR(36))
BEGIN
    DELETE s FROM Form_Settings s WHERE s.id = setting_id;
END$$

-- funcSettingNameExists: 'Y' when another setting of the form has the name.
DROP FUNCTION IF EXISTS funcSettingNameExists$$
CREATE FUNCTION funcSettingNameExists(name VARCHAR(100), form_id INT, setting_id CHAR(36)) RETURNS CHAR(1)
READS SQL DATA
BEGIN
    RETURN IF(EXISTS (SELECT 1 FROM Form_Settings s
                       WHERE s.form_id = form_id AND s.name = name AND NOT (s.id <=> setting_id)), 'Y', 'N');
END$$

-- ---------------------------------------------------------------------------------------------
-- Database history and upkeep (Database_History, Common.RebuildDatabaseIndexes)
-- ---------------------------------------------------------------------------------------------

DROP PROCEDURE IF EXISTS procDatabaseHistoryInsert$$
CREATE PROCEDURE procDatabaseHistoryInsert(IN Category VARCHAR(50), IN Details VARCHAR(500), IN DB_Version SMALLINT)
BEGIN
    INSERT INTO Database_History (Category, Details, DB_Version, change_datetime, change_user_id)
    VALUES (Category, Details, DB_Version, NOW(), SUBSTRING_INDEX(USER(), '@', 1));
END$$

DROP PROCEDURE IF EXISTS procDatabaseHistoryList$$
CREATE PROCEDURE procDatabaseHistoryList()
BEGIN
    SELECT h.id, h.Category, h.Details, h.DB_Version, h.change_datetime, h.change_user_id
      FROM Database_History h
     ORDER BY h.id DESC;
END$$

-- procRebuildDatabaseIndexes: rebuilds the tables of this database (OPTIMIZE TABLE).
DROP PROCEDURE IF EXISTS procRebuildDatabaseIndexes$$
CREATE PROCEDURE procRebuildDatabaseIndexes()
BEGIN
    DECLARE done INT DEFAULT 0;
    DECLARE t VARCHAR(100);
    DECLARE c CURSOR FOR SELECT TABLE_NAME FROM information_schema.TABLES
                          WHERE TABLE_SCHEMA = DATABASE() AND TABLE_TYPE = 'BASE TABLE';
    DECLARE CONTINUE HANDLER FOR NOT FOUND SET done = 1;
    OPEN c;
    rebuild: LOOP
        FETCH c INTO t;
        IF done THEN LEAVE rebuild; END IF;
        SET @ri_sql = CONCAT('OPTIMIZE TABLE `', t, '`');
        PREPARE ri_stmt FROM @ri_sql;
        EXECUTE ri_stmt;
        DEALLOCATE PREPARE ri_stmt;
    END LOOP;
    CLOSE c;
END$$

DELIMITER ;
