-- Procedures for combining records and for the nursery-group lists of the typed DataSet
-- (003 MedicalPersons: ReplaceItem, SystemPersonKnownToOtherFacilities; 003 DacNurseryGroup).
-- Parameters are named as the callers' SqlParameters without '@'; columns are written with their
-- table alias, since a parameter wins over a column of the same name.
--
-- MedicalPersons.ReplaceItem combines two records of one merge view (view ids are
-- Merger.MergeViews' values): procSystemPersonMergeTogether points every row that refers to the
-- old record (from_id) at the record kept (target_id); ReplaceItem then deletes the old record's
-- row of the view's base table. Callers: 008 MergeTogether (two babies, view Baby 3), 008
-- FixSystemPersonCtl and 007 FixUC (an unknown or duplicate physician, audiologist, screener...,
-- view System_Person 38).

-- The system persons (persons with a system use type), as the System_Person merge view (HT4Merge
-- Merge_View 38) takes them from Person.
CREATE OR REPLACE VIEW System_Person AS
SELECT p.* FROM Person p WHERE p.system_use_type IS NOT NULL;

DELIMITER $$

-- ---------------------------------------------------------------------------------------------
-- procSystemPersonKnownExclusively: known_exclusively 'Y' when the party is known
-- (Party_Known_To_Facility) to no facility other than the given facility (with is_facility_group
-- 'Y': other than the facilities of the given facility group); otherwise 'N' and usage_info names
-- the other facilities.
-- ---------------------------------------------------------------------------------------------
DROP PROCEDURE IF EXISTS procSystemPersonKnownExclusively$$
CREATE PROCEDURE procSystemPersonKnownExclusively(IN party_Id CHAR(36), IN g_or_f_id CHAR(36), IN is_facility_group CHAR(1),
    OUT known_exclusively CHAR(1), OUT usage_info VARCHAR(500))
BEGIN
    SELECT LEFT(GROUP_CONCAT(f.party_name ORDER BY f.party_name SEPARATOR ', '), 500) INTO usage_info
      FROM Party_Known_To_Facility k
      JOIN Facility f ON f.id = k.facility_id
     WHERE k.party_id = party_Id
       AND k.facility_id <> g_or_f_id
       AND NOT (is_facility_group = 'Y'
                AND k.facility_id IN (SELECT fg.facility_id FROM Facility_In_Group fg WHERE fg.group_id = g_or_f_id));
    SET known_exclusively = IF(usage_info IS NULL, 'Y', 'N');
END$$

-- ---------------------------------------------------------------------------------------------
-- procSystemPersonMergeTogether: every reference to from_id becomes target_id, in the tables that
-- refer to records of the view:
--   Facility (5): the babies born at or kept by it, the events held there, transfers, letters,
--     the parties known to it and the medical ids given there;
--   Baby (3): the baby's events (and so their tests), audiograms, amplification, classification,
--     enrollment, hearing dispositions, insurance, letters, most conclusive results, recommended
--     actions, risk indicators, state and tracking status history, transfers, baskets, view log,
--     medical ids, computed data;
--   Party (1), Person (2), Baby (3), System_Person (38): what belongs to the party (addresses,
--     phone numbers, e-mail, aliases, properties, races, ethnicities, languages, change log, the
--     facilities it is known to, its contact roles both ways, letters sent to it);
--   Party (1), Person (2), System_Person (38): the person in its roles (the event's medical person,
--     the test's screener, the fitter, who confirmed a hearing disposition, the recommended
--     action's people, the enrollment's party, the insurance's holder and carrier, the primary
--     contact and care provider, the source of a risk indicator result).
-- Rows the target already has (same key) are not doubled: the old record's copy is removed.
-- Ends marking the kept record changed; its row count (1) is the procedure's.
-- ---------------------------------------------------------------------------------------------
DROP PROCEDURE IF EXISTS procSystemPersonMergeTogether$$
CREATE PROCEDURE procSystemPersonMergeTogether(IN view_id SMALLINT, IN from_id CHAR(36), IN target_id CHAR(36))
BEGIN
    IF view_id = 3 THEN
        UPDATE Event e SET e.baby_id = target_id WHERE e.baby_id = from_id;
        UPDATE Audiogram a SET a.baby_id = target_id WHERE a.baby_id = from_id;
        UPDATE Amplification a SET a.baby_id = target_id WHERE a.baby_id = from_id;
        UPDATE IGNORE Baby_Classification c SET c.baby_id = target_id WHERE c.baby_id = from_id;
        DELETE c FROM Baby_Classification c WHERE c.baby_id = from_id;
        UPDATE Enrollment n SET n.baby_id = target_id WHERE n.baby_id = from_id;
        UPDATE Hearing_Disposition h SET h.baby_id = target_id WHERE h.baby_id = from_id;
        UPDATE Insurance_Policy i SET i.baby_id = target_id WHERE i.baby_id = from_id;
        UPDATE Letter_Copy l SET l.baby_id = target_id WHERE l.baby_id = from_id;
        UPDATE Most_Conclusive_Result m SET m.baby_id = target_id WHERE m.baby_id = from_id;
        UPDATE Recommended_Action r SET r.baby_id = target_id WHERE r.baby_id = from_id;
        UPDATE Risk_Indicators r SET r.baby_id = target_id WHERE r.baby_id = from_id;
        UPDATE State_History_Record s SET s.baby_id = target_id WHERE s.baby_id = from_id;
        UPDATE Tracking_Status_History_Record s SET s.baby_id = target_id WHERE s.baby_id = from_id;
        UPDATE Transfer t SET t.baby_id = target_id WHERE t.baby_id = from_id;
        UPDATE IGNORE Baby_Basket b SET b.baby_id = target_id WHERE b.baby_id = from_id;
        DELETE b FROM Baby_Basket b WHERE b.baby_id = from_id;
        UPDATE View_Log v SET v.baby_id = target_id WHERE v.baby_id = from_id;
        -- One medical id per facility: the kept baby's stays.
        UPDATE Person_Assigned_Medical_ID_for_Birth_at_Facility m
           SET m.person_id = target_id, m.birth_id = IF(m.birth_id = from_id, target_id, m.birth_id)
         WHERE m.person_id = from_id
           AND NOT EXISTS (SELECT 1 FROM (SELECT t.facility_id FROM Person_Assigned_Medical_ID_for_Birth_at_Facility t
                                           WHERE t.person_id = target_id) x
                            WHERE x.facility_id <=> m.facility_id);
        DELETE m FROM Person_Assigned_Medical_ID_for_Birth_at_Facility m WHERE m.person_id = from_id;
        UPDATE IGNORE Baby_Computed_Data d SET d.baby_id = target_id WHERE d.baby_id = from_id;
        DELETE d FROM Baby_Computed_Data d WHERE d.baby_id = from_id;
    END IF;

    IF view_id = 5 THEN
        UPDATE Baby b SET b.birthing_facility_id = target_id WHERE b.birthing_facility_id = from_id;
        UPDATE Baby b SET b.responsible_facility = target_id WHERE b.responsible_facility = from_id;
        UPDATE Event e SET e.facility_id = target_id WHERE e.facility_id = from_id;
        UPDATE Transfer t SET t.from_facility = target_id WHERE t.from_facility = from_id;
        UPDATE Transfer t SET t.to_facility = target_id WHERE t.to_facility = from_id;
        UPDATE Letter_Copy l SET l.facility_id = target_id WHERE l.facility_id = from_id;
        UPDATE IGNORE Party_Known_To_Facility k SET k.facility_id = target_id WHERE k.facility_id = from_id;
        DELETE k FROM Party_Known_To_Facility k WHERE k.facility_id = from_id;
        -- One medical id per person and facility: a baby's id at the kept facility stays.
        UPDATE Person_Assigned_Medical_ID_for_Birth_at_Facility m SET m.facility_id = target_id
         WHERE m.facility_id = from_id
           AND NOT EXISTS (SELECT 1 FROM (SELECT t.person_id FROM Person_Assigned_Medical_ID_for_Birth_at_Facility t
                                           WHERE t.facility_id = target_id) x
                            WHERE x.person_id <=> m.person_id);
    END IF;

    IF view_id IN (1, 2, 3, 38) THEN
        UPDATE Address a SET a.party_id = target_id WHERE a.party_id = from_id;
        UPDATE Phone_Number p SET p.party_id = target_id WHERE p.party_id = from_id;
        UPDATE E_mail m SET m.party_id = target_id WHERE m.party_id = from_id;
        UPDATE Alias a SET a.person_id = target_id WHERE a.person_id = from_id;
        UPDATE Property p SET p.obj_id = target_id WHERE p.obj_id = from_id;
        UPDATE Property p SET p.for_party_id = target_id WHERE p.for_party_id = from_id;
        UPDATE IGNORE Person_Has_Race r SET r.person_id = target_id WHERE r.person_id = from_id;
        DELETE r FROM Person_Has_Race r WHERE r.person_id = from_id;
        UPDATE IGNORE Person_Has_Ethnicity r SET r.person_id = target_id WHERE r.person_id = from_id;
        DELETE r FROM Person_Has_Ethnicity r WHERE r.person_id = from_id;
        UPDATE IGNORE Person_Reads_Language r SET r.person_id = target_id WHERE r.person_id = from_id;
        DELETE r FROM Person_Reads_Language r WHERE r.person_id = from_id;
        UPDATE Change_Log c SET c.party_id = target_id WHERE c.party_id = from_id;
        UPDATE IGNORE Party_Known_To_Facility k SET k.party_id = target_id WHERE k.party_id = from_id;
        DELETE k FROM Party_Known_To_Facility k WHERE k.party_id = from_id;
        -- A current role the kept record already has (same party and type) is not doubled.
        DELETE c FROM Contact_Role c
         WHERE c.contact_id = from_id AND c.role_end IS NULL
           AND EXISTS (SELECT 1 FROM (SELECT t.for_party_id, t.contact_role_type FROM Contact_Role t
                                       WHERE t.contact_id = target_id AND t.role_end IS NULL) x
                        WHERE x.for_party_id <=> c.for_party_id AND x.contact_role_type <=> c.contact_role_type);
        DELETE c FROM Contact_Role c
         WHERE c.for_party_id = from_id AND c.role_end IS NULL
           AND EXISTS (SELECT 1 FROM (SELECT t.contact_id, t.contact_role_type FROM Contact_Role t
                                       WHERE t.for_party_id = target_id AND t.role_end IS NULL) x
                        WHERE x.contact_id <=> c.contact_id AND x.contact_role_type <=> c.contact_role_type);
        UPDATE Contact_Role c SET c.contact_id = target_id WHERE c.contact_id = from_id;
        UPDATE Contact_Role c SET c.for_party_id = target_id WHERE c.for_party_id = from_id;
        UPDATE Letter_Copy l SET l.contact_id = target_id WHERE l.contact_id = from_id;
    END IF;

    IF view_id IN (1, 2, 38) THEN
        UPDATE Event e SET e.medical_person_id = target_id WHERE e.medical_person_id = from_id;
        UPDATE Test t SET t.screener_id = target_id WHERE t.screener_id = from_id;
        UPDATE Amplification a SET a.fitter_id = target_id WHERE a.fitter_id = from_id;
        UPDATE Hearing_Disposition h SET h.confirmed_by_person_id = target_id WHERE h.confirmed_by_person_id = from_id;
        UPDATE Recommended_Action r SET r.medical_person_id = target_id WHERE r.medical_person_id = from_id;
        UPDATE Recommended_Action r SET r.resp_person_id = target_id WHERE r.resp_person_id = from_id;
        UPDATE Recommended_Action r SET r.resp_party_id = target_id WHERE r.resp_party_id = from_id;
        UPDATE Enrollment n SET n.with_party_id = target_id WHERE n.with_party_id = from_id;
        UPDATE Insurance_Policy i SET i.policy_holder_id = target_id WHERE i.policy_holder_id = from_id;
        UPDATE Insurance_Policy i SET i.insurance_carrier_id = target_id WHERE i.insurance_carrier_id = from_id;
        UPDATE Baby_Computed_Data d SET d.PC_id = target_id WHERE d.PC_id = from_id;
        UPDATE Baby_Computed_Data d SET d.PCP_id = target_id WHERE d.PCP_id = from_id;
        UPDATE Risk_Indicator_Result r SET r.source_id = target_id WHERE r.source_id = from_id;
    END IF;

    UPDATE Party p SET p.record_change_datetime = NOW(), p.change_datetime = NOW() WHERE p.id = target_id;
END$$

-- ---------------------------------------------------------------------------------------------
-- Nursery groups as DsNurseryGroup holds them (group_id, nursery_id): the nurseries of the group,
-- and the nurseries (nursery levels in use) that are not in it.
-- ---------------------------------------------------------------------------------------------
DROP PROCEDURE IF EXISTS procNurseryInGroupSelect$$
CREATE PROCEDURE procNurseryInGroupSelect(IN group_id CHAR(36))
BEGIN
    SELECT n.group_id, n.nursery_id
      FROM Nursery_In_Group n
     WHERE n.group_id = group_id;
END$$

DROP PROCEDURE IF EXISTS procNurseryNotInGroup$$
CREATE PROCEDURE procNurseryNotInGroup(IN group_id CHAR(36))
BEGIN
    SELECT group_id AS group_id, l.code AS nursery_id
      FROM Nursery_Level l
     WHERE l.date_obsoleted IS NULL
       AND NOT EXISTS (SELECT 1 FROM Nursery_In_Group n WHERE n.nursery_id = l.code AND n.group_id = group_id)
     ORDER BY l.list_order, l.description;
END$$

DELIMITER ;
