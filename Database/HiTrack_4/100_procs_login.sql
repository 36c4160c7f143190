-- Procedures the program runs at sign-in (003 Login.vb, 008 LoginForm.cs, Database_History.vb).
-- Parameters are named as the callers' SqlParameters without '@'. Inside a MariaDB procedure a
-- parameter name wins over a column of the same name, so columns are always written with their
-- table alias.

DELIMITER //

-- procLogin: the user whose name and stored password (as Common.encryptPassword makes it) match.
-- Result sets: 0 the user row (active, password_expiration_date, password_changed_datetime),
-- 1 the facilities and facility groups the user works in (related_party_id, related_party_name;
-- a group's name starts with '*'), 2 the user's groups, 3 the user's access rights (id,
-- description). UserID stays NULL when nothing matches.
DROP PROCEDURE IF EXISTS procLogin //
CREATE PROCEDURE procLogin(IN UserName VARCHAR(50), IN Password VARCHAR(128), OUT UserID CHAR(36))
BEGIN
    SET UserID = (SELECT u.id
                    FROM HT_User u
                   WHERE u.username = UserName AND u.password = Password
                   LIMIT 1);

    SELECT u.id, u.username, u.active, u.password_expiration_date, u.days_to_expire,
           u.password_changed_datetime, u.known_to_site_id
      FROM HT_User u
     WHERE u.id = UserID;

    SELECT x.related_party_id, x.related_party_name
      FROM (SELECT f.id AS related_party_id, f.party_name AS related_party_name
              FROM Contact_Role cr
              JOIN Facility f ON f.id = cr.for_party_id
             WHERE cr.contact_id = UserID
               AND cr.contact_role_type = 'CAAABBBB-FA1C-4398-9230-045D3CE59655'
               AND cr.role_end IS NULL
               AND COALESCE(f.deleted, 'N') <> 'Y'
            UNION
            SELECT g.id, CONCAT('*', g.description)
              FROM HT_User_Uses_Facility_Group ug
              JOIN Facility_Group g ON g.id = ug.group_id
             WHERE ug.user_id = UserID
               AND g.date_obsoleted IS NULL) x
     ORDER BY x.related_party_name;

    SELECT g.id, g.description
      FROM HT_User_In_User_Group ig
      JOIN User_Group g ON g.id = ig.user_group_id
     WHERE ig.ht_user_id = UserID
     ORDER BY g.description;

    SELECT DISTINCT a.id, a.description
      FROM HT_User_In_User_Group ig
      JOIN User_Group_Possesses_Access_Right r ON r.user_group_id = ig.user_group_id
      JOIN Access_Right a ON a.id = r.access_right_id
     WHERE ig.ht_user_id = UserID
     ORDER BY a.description;
END //

-- procGetUserSites: the parties other than facilities the subject holds the given role in.
DROP PROCEDURE IF EXISTS procGetUserSites //
CREATE PROCEDURE procGetUserSites(IN subject_id CHAR(36), IN contact_role_type CHAR(36))
BEGIN
    SELECT p.id AS related_party_id, p.party_name AS related_party_name, p.id, p.party_name
      FROM Contact_Role cr
      JOIN Party p ON p.id = cr.for_party_id
     WHERE cr.contact_id = subject_id
       AND cr.contact_role_type = contact_role_type
       AND cr.role_end IS NULL
       AND COALESCE(p.deleted, 'N') <> 'Y'
       AND NOT EXISTS (SELECT 1 FROM Facility f WHERE f.id = p.id)
     ORDER BY p.party_name;
END //

-- procGetUserFacilities: the facilities the subject holds the given role in.
DROP PROCEDURE IF EXISTS procGetUserFacilities //
CREATE PROCEDURE procGetUserFacilities(IN subject_id CHAR(36), IN contact_role_type CHAR(36))
BEGIN
    SELECT f.id AS related_party_id, f.party_name AS related_party_name
      FROM Contact_Role cr
      JOIN Facility f ON f.id = cr.for_party_id
     WHERE cr.contact_id = subject_id
       AND cr.contact_role_type = contact_role_type
       AND cr.role_end IS NULL
       AND COALESCE(f.deleted, 'N') <> 'Y'
     ORDER BY f.party_name;
END //

-- procGetUserAccessRights: the rights of every group the user is in (id, description).
DROP PROCEDURE IF EXISTS procGetUserAccessRights //
CREATE PROCEDURE procGetUserAccessRights(IN user_id CHAR(36))
BEGIN
    SELECT DISTINCT a.id, a.description
      FROM HT_User_In_User_Group ig
      JOIN User_Group_Possesses_Access_Right r ON r.user_group_id = ig.user_group_id
      JOIN Access_Right a ON a.id = r.access_right_id
     WHERE ig.ht_user_id = user_id
     ORDER BY a.description;
END //

-- procGetFacilityProtocols: the protocols the facility uses, with their starting stage and state.
DROP PROCEDURE IF EXISTS procGetFacilityProtocols //
CREATE PROCEDURE procGetFacilityProtocols(IN facility_id CHAR(36))
BEGIN
    SELECT p.id, p.protocol_name, p.description,
           p.starting_stage, s.description AS Stage_Desc,
           p.starting_state, ps.description AS State_Desc
      FROM Protocol_Used_By_Facility pf
      JOIN HTProtocol p ON p.id = pf.protocol_id
      LEFT JOIN EHDI_Stage s ON s.code = p.starting_stage
      LEFT JOIN Protocol_State ps ON ps.code = p.starting_state
     WHERE pf.facility_id = facility_id
     ORDER BY p.list_order;
END //

-- procDatabaseVersion: the version of the newest database history entry.
DROP PROCEDURE IF EXISTS procDatabaseVersion //
CREATE PROCEDURE procDatabaseVersion()
BEGIN
    SELECT h.DB_Version
      FROM Database_History h
     WHERE h.DB_Version IS NOT NULL
     ORDER BY h.id DESC
     LIMIT 1;
END //

DELIMITER ;
