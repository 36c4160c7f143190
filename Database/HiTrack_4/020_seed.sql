-- Seed rows of the HiTrack_4 database that the program relies on: the fixed GUID rows of its
-- StaticData classes, the code tables it lists by name, user groups and access rights, parameters
-- and settings read by name, protocols, states and transitions, letter types, the database
-- version, one facility and one administrator (login admin / admin).
-- Rows the code names by GUID keep those GUIDs; other ids are fixed values made for this file.

INSERT INTO `Contact_Role_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('CAAABBBB-FA1C-4398-9230-045D3CE59641', NULL, 'Father', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59642', NULL, 'Birth Mother', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59643', NULL, 'Legal Guardian', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59644', NULL, 'Kin', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59645', NULL, 'Primary Care Provider', NULL, 1, 5, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59646', NULL, 'Attending Physician', NULL, 1, 6, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59647', NULL, 'Attending Nurse', NULL, 1, 7, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59648', NULL, 'EI Service Provider', NULL, 1, 8, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59649', NULL, 'Other Health Care Provider', NULL, 1, 9, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59650', NULL, 'Head Nurse', NULL, 1, 10, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59651', NULL, 'Nursery Coordinator', NULL, 1, 11, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59652', NULL, 'EHDI Screening Coordinator', NULL, 1, 12, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59653', NULL, 'Administrator', NULL, 1, 13, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59654', NULL, 'Clinical Associate', NULL, 1, 14, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59655', NULL, 'Employee', NULL, 1, 15, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59656', NULL, 'Trainee', NULL, 1, 16, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59657', NULL, 'Primary Contact', NULL, 1, 17, '2026-01-01 00:00:00', 'admin'),
  ('CAAABBBB-FA1C-4398-9230-045D3CE59658', NULL, 'Other Contact', NULL, 1, 18, '2026-01-01 00:00:00', 'admin');

INSERT INTO `System_Use_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59641', NULL, 'Physician', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59642', NULL, 'Audiologist', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59644', NULL, 'Nurse', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59645', NULL, 'Volunteer', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59646', NULL, 'Insurance Policy Holder', NULL, 1, 5, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59647', NULL, 'Guardian', NULL, 1, 6, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59648', NULL, 'Screener', NULL, 1, 7, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59649', NULL, 'Regional Office', NULL, 1, 8, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59650', NULL, 'Central Office', NULL, 1, 9, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59651', NULL, 'EI Service Coordinator', NULL, 1, 10, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59652', NULL, 'Facility Administrator', NULL, 1, 11, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59653', NULL, 'Health Visitor', NULL, 1, 12, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Object_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('12121212-FA1C-4398-9230-045D3CE59601', NULL, 'Party', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59602', NULL, 'Birth', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59603', NULL, 'Event', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59604', NULL, 'Risk Indicator Result', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59605', NULL, 'Test', NULL, 1, 5, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59606', NULL, 'Locator', NULL, 1, 6, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59607', NULL, 'Letter Copy', NULL, 1, 7, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59608', NULL, 'Recommended Action', NULL, 1, 8, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59609', NULL, 'Amplification', NULL, 1, 9, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59610', NULL, 'Transfer', NULL, 1, 10, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59611', NULL, 'Imported Data', NULL, 1, 11, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59612', NULL, 'Audiogram', NULL, 1, 12, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59613', NULL, 'Risk Indicators', NULL, 1, 13, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59614', NULL, 'Person', NULL, 1, 14, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59615', NULL, 'Early Intervention', NULL, 1, 15, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59616', NULL, 'Person Assigned Medical ID', NULL, 1, 16, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59619', NULL, 'Hearing Disposition', NULL, 1, 17, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE5961A', NULL, 'State History Record', NULL, 1, 18, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE5961B', NULL, 'Phone Number', NULL, 1, 19, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE5961C', NULL, 'Tracking Status History', NULL, 1, 20, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE5961D', NULL, 'Insurance Policy', NULL, 1, 21, '2026-01-01 00:00:00', 'admin'),
  ('12121212-FA1C-4398-9230-045D3CE59618', NULL, 'Frequency Measurement', NULL, 1, 22, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Event_Status` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('EE00BBBB-FA1C-4398-9230-045D3CE59601', NULL, 'Broken Appointment', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('EE00BBBB-FA1C-4398-9230-045D3CE59602', NULL, 'Refused', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('EE00BBBB-FA1C-4398-9230-045D3CE59603', NULL, 'Missed', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('EE00BBBB-FA1C-4398-9230-045D3CE59604', NULL, 'Complete', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('EE00BBBB-FA1C-4398-9230-045D3CE59605', NULL, 'Scheduled', NULL, 1, 5, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Action_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('00C0BBBB-FA1C-4398-9230-045D3CE59601', NULL, 'Amplification Prescription', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('00C0BBBB-FA1C-4398-9230-045D3CE59602', NULL, 'Early Intervention Referral', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('00C0BBBB-FA1C-4398-9230-045D3CE59603', NULL, 'Needs Diagnostic ABR', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('00C0BBBB-FA1C-4398-9230-045D3CE59604', NULL, 'Needs Behavioral', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('00C0BBBB-FA1C-4398-9230-045D3CE59605', NULL, 'Medical Follow up', NULL, 1, 5, '2026-01-01 00:00:00', 'admin'),
  ('00C0BBBB-FA1C-4398-9230-045D3CE59606', NULL, 'Needs Diagnostic OAE', NULL, 1, 6, '2026-01-01 00:00:00', 'admin'),
  ('00C0BBBB-FA1C-4398-9230-045D3CE59607', NULL, 'Monitor Risks', NULL, 1, 7, '2026-01-01 00:00:00', 'admin'),
  ('00C0BBBB-FA1C-4398-9230-045D3CE59608', NULL, 'Needs Outpatient', NULL, 1, 8, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Test_Result` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59601', NULL, 'Pass', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59602', NULL, 'Refer', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59603', NULL, 'Invalid', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59604', NULL, 'Could Not Test', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59605', NULL, 'Type A (Normal)', NULL, 1, 5, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59606', NULL, 'Type B (Flat)', NULL, 1, 6, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59607', NULL, 'Type C (Negative Pressure)', NULL, 1, 7, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59608', NULL, 'Abnormal', NULL, 1, 8, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59609', NULL, 'Type Ad (Flaccid)', NULL, 1, 9, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59610', NULL, 'Patent PE Tubes', NULL, 1, 10, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59611', NULL, 'Type As (Stiff)', NULL, 1, 11, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59612', NULL, 'Not Tested', NULL, 1, 12, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59613', NULL, 'Not Required', NULL, 1, 13, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59614', NULL, 'Not Appropriate', NULL, 1, 14, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59617', NULL, 'CMV Refused', NULL, 1, 15, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59615', NULL, 'CMV Detected', NULL, 1, 16, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59616', NULL, 'CMV Not Detected', NULL, 1, 17, '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59800', NULL, 'CMV Not Performed', NULL, 1, 18, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Test_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59601', NULL, 'TEOAE', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59602', NULL, 'DPOAE', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59603', NULL, 'AABR', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59604', NULL, 'Diagnostic ABR', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59605', NULL, 'Tympanometry', NULL, 1, 5, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59606', NULL, 'Behavioral - Conventional', NULL, 1, 6, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59607', NULL, 'Acoustic Reflex', NULL, 1, 7, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59608', NULL, 'Audiogram Line', NULL, 1, 8, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE5960A', NULL, 'Behavioral - BOA', NULL, 1, 9, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE5960B', NULL, 'Behavioral - Play', NULL, 1, 10, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE5960C', NULL, 'Behavioral - VRA', NULL, 1, 11, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59699', NULL, 'OAE', NULL, 1, 12, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE5969E', NULL, 'None', NULL, 1, 13, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE596C0', NULL, 'CMV Saliva', NULL, 1, 14, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE596CE', NULL, 'CMV Urine', NULL, 1, 15, '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE596CF', NULL, 'CMV Blood Spot', NULL, 1, 16, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Disposition_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('0DD0BBBB-FA1C-4398-9230-045D3CE59601', NULL, 'Fluctuating Conductive', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('0DD0BBBB-FA1C-4398-9230-045D3CE59602', NULL, 'Mixed', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('0DD0BBBB-FA1C-4398-9230-045D3CE59603', NULL, 'N/A', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('0DD0BBBB-FA1C-4398-9230-045D3CE59604', NULL, 'Permanent Conductive', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('0DD0BBBB-FA1C-4398-9230-045D3CE59605', NULL, 'Sensorineural', NULL, 1, 5, '2026-01-01 00:00:00', 'admin'),
  ('0DD0BBBB-FA1C-4398-9230-045D3CE59606', NULL, 'Unknown', NULL, 1, 6, '2026-01-01 00:00:00', 'admin'),
  ('0DD0BBBB-FA1C-4398-9230-045D3CE59607', NULL, 'Undetermined', NULL, 1, 7, '2026-01-01 00:00:00', 'admin'),
  ('0DD0BBBB-FA1C-4398-9230-045D3CE59608', NULL, 'Neural', NULL, 1, 8, '2026-01-01 00:00:00', 'admin'),
  ('0DD0BBBB-FA1C-4398-9230-045D3CE59609', NULL, 'None Specified', NULL, 1, 9, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Degree_Of_Loss` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('00DABBBB-FA1C-4398-9230-045D3CE59601', NULL, 'Mild', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('00DABBBB-FA1C-4398-9230-045D3CE59602', NULL, 'Moderate', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('00DABBBB-FA1C-4398-9230-045D3CE59603', NULL, 'Profound', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('00DABBBB-FA1C-4398-9230-045D3CE59604', NULL, 'Severe', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('00DABBBB-FA1C-4398-9230-045D3CE59605', NULL, 'None', NULL, 1, 5, '2026-01-01 00:00:00', 'admin'),
  ('00DABBBB-FA1C-4398-9230-045D3CE59606', NULL, 'Mild to Moderate', NULL, 1, 6, '2026-01-01 00:00:00', 'admin'),
  ('00DABBBB-FA1C-4398-9230-045D3CE59607', NULL, 'Moderate to Severe', NULL, 1, 7, '2026-01-01 00:00:00', 'admin'),
  ('00DABBBB-FA1C-4398-9230-045D3CE59608', NULL, 'Severe to Profound', NULL, 1, 8, '2026-01-01 00:00:00', 'admin'),
  ('00DABBBB-FA1C-4398-9230-045D3CE59609', NULL, 'Undetermined', NULL, 1, 9, '2026-01-01 00:00:00', 'admin'),
  ('00DABBBB-FA1C-4398-9230-045D3CE59610', NULL, 'Mild to Severe', NULL, 1, 10, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Configuration_Of_Loss` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('00DABBBB-FA1C-4398-9230-045D3CE5AAAA', NULL, 'N/A', NULL, 1, 1, '2026-01-01 00:00:00', 'admin');

INSERT INTO `EHDI_Stage` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`, `label`) VALUES
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59643', NULL, 'Inpatient', NULL, 1, 1, '2026-01-01 00:00:00', 'admin', 'Inpatient'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59652', NULL, 'Outpatient', NULL, 1, 2, '2026-01-01 00:00:00', 'admin', 'Outpatient'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59655', NULL, 'Pre-Diagnosis', NULL, 1, 3, '2026-01-01 00:00:00', 'admin', 'Pre-Diagnosis'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59665', NULL, 'Post-Diagnosis', NULL, 1, 4, '2026-01-01 00:00:00', 'admin', 'Post-Diagnosis'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59666', NULL, 'Vision Screening', NULL, 1, 5, '2026-01-01 00:00:00', 'admin', 'Vision Screening'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59676', NULL, 'Laboratory Testing', NULL, 1, 6, '2026-01-01 00:00:00', 'admin', 'Laboratory Testing');

INSERT INTO `Tracking_Status` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('AD105D1A-B10F-ACE0-0000-000000000001', NULL, 'In Progress', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('AD105D1A-B10F-ACE0-0000-000000000002', NULL, 'Refused', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('AD105D1A-B10F-ACE0-0000-000000000003', NULL, 'Transferred Out', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('AD105D1A-B10F-ACE0-0000-000000000004', NULL, 'Deceased', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('AD105D1A-B10F-ACE0-0000-000000000005', NULL, 'Lost', NULL, 1, 5, '2026-01-01 00:00:00', 'admin'),
  ('AD105D1A-B10F-ACE0-0000-000000000006', NULL, 'Complete', NULL, 1, 6, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Facility_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('FFF0BBBB-FA1C-4398-9230-045D3CE59601', NULL, 'Hospital', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('FFF0BBBB-FA1C-4398-9230-045D3CE59603', NULL, 'Clinic', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('FFF0BBBB-FA1C-4398-9230-045D3CE59602', NULL, 'Home', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('FFF0BBBB-FA1C-4398-9230-045D3CE59604', NULL, 'Provider Office', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('FFF0BBBB-FA1C-4398-9230-045D3CE59605', NULL, 'Other Facility', NULL, 1, 5, '2026-01-01 00:00:00', 'admin');

INSERT INTO `World_Language` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('CCCCBBBB-FA1C-4398-9230-045D3CE59600', NULL, 'English', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('CCCCBBBB-FA1C-4398-9230-045D3CE59601', NULL, 'Spanish', NULL, 1, 2, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Data_Format_Definition` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('1CCCBBBB-FA1C-4398-9230-045D3CE59600', NULL, 'US Phone Number', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('1CCCBBBB-FA1C-4398-9230-045D3CE59601', NULL, 'US SSN', NULL, 1, 2, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Response_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('00CABBBB-FA1C-4398-9230-045D3CE59601', NULL, 'Response', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('00CABBBB-FA1C-4398-9230-045D3CE59602', NULL, 'No Response', NULL, 1, 2, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Recommendation_Status` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('0E00BBBB-FA1C-4398-9230-045D3CE59605', NULL, 'Recommended', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('0E00BBBB-FA1C-4398-9230-045D3CE59608', NULL, 'Pending', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('C60840F4-C131-5D52-B022-301D03A13245', NULL, 'Completed', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('BAB23D99-43EE-500F-9B93-229B14D6709F', NULL, 'Refused', NULL, 1, 4, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Amplification_Style` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('6DE8DF42-7B2E-56AA-9641-4734E9D3724D', NULL, 'Behind the Ear', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('EC9850E5-B7A0-55E7-BD0C-3DB2E6E63B82', NULL, 'In the Ear', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('436B1870-4EC8-5D71-BE69-C830234CBF21', NULL, 'In the Canal', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('83F560A3-C4C6-5B3A-8691-27A834C6B3A3', NULL, 'Body Worn', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('53C7104C-AE2D-5CF8-811B-E58D70C27943', NULL, 'Bone Conduction', NULL, 1, 5, '2026-01-01 00:00:00', 'admin'),
  ('C42A7D4F-7A30-5FE4-8330-63AA4C7A4C24', NULL, 'Cochlear Implant', NULL, 1, 6, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Amplification_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('714C7EE4-9745-51CA-870E-1BD7841B6564', NULL, 'Hearing Aid', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('CF9954CB-7C5B-5DE9-9D33-FF3F5E28932D', NULL, 'Cochlear Implant', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('BEC313D3-1FB3-513E-BB52-26D81C81E7FF', NULL, 'FM System', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('5AF01259-548A-533C-83AF-04815021E269', NULL, 'Bone Anchored Hearing Aid', NULL, 1, 4, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Processing_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('3B154DD0-25FD-5A6B-B13F-D3EA9103E84F', NULL, 'Analog', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('9FA5FD1C-5CE8-53C3-A3DB-45A199A66B8E', NULL, 'Digital', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('84CEAA39-BD81-5137-BD67-D54D5F29445E', NULL, 'Programmable Analog', NULL, 1, 3, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Education` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('1283AC0C-0DE2-56A8-8694-C4D32A493D6B', NULL, 'Less than High School', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('8465365C-EAD3-583D-9ECD-9C5D924FC03A', NULL, 'High School', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('69101A0B-F0F7-5F09-9D74-971191844A2C', NULL, 'Some College', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('AB23EC24-C728-5148-B7BB-A5D437255CDD', NULL, 'College Degree', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('AE265329-D89B-59F1-86F2-85F8CB9CDF69', NULL, 'Graduate Degree', NULL, 1, 5, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Enrollment_Status` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('1EAF4ACF-A618-5EB6-86BB-A8521D8038F6', NULL, 'Referred', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('45FA4B66-5857-5FE9-B85A-19527D7C850E', NULL, 'Enrolled', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('29573DC3-3A56-52E7-80E1-7589731BBE16', NULL, 'Declined', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('8D196FE7-10A7-5A01-8449-B684FF7FED94', NULL, 'Discharged', NULL, 1, 4, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Service_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('C3F9A070-C8F9-5F92-914F-8FF7DD619865', NULL, 'Early Intervention', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('85F77A72-24FB-5312-9A67-C430C3825949', NULL, 'Audiology', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('93795162-9966-56E7-B27A-FAB17A7B93EE', NULL, 'Speech and Language', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('0FEA2B0F-D42A-5D71-9A20-2C11CCA0905A', NULL, 'Family Support', NULL, 1, 4, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Ethnicity` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('CFA8FE38-EC92-5CD9-96AE-CCAABFE6F721', NULL, 'Hispanic or Latino', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('D23FC2DF-1CB6-5E4D-982C-7CC5BFD22F1D', NULL, 'Not Hispanic or Latino', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('A1E06D98-A285-5155-84FE-42C129313670', NULL, 'Unknown', NULL, 1, 3, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Race` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('2D098280-A835-5898-A1A1-F3142DC34577', NULL, 'American Indian or Alaska Native', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('8183BA59-6FEF-5668-BE18-79C1DA88DBAA', NULL, 'Asian', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('1BF492D6-96DF-5D68-A857-30D845D7BE2E', NULL, 'Black or African American', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('227A111C-F667-513E-B4A4-2F4B0EF9F592', NULL, 'Native Hawaiian or Other Pacific Islander', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('44343B38-0044-5384-956D-96D6253D810A', NULL, 'White', NULL, 1, 5, '2026-01-01 00:00:00', 'admin'),
  ('1656795E-6B81-533D-979D-64D811D51831', NULL, 'Other', NULL, 1, 6, '2026-01-01 00:00:00', 'admin'),
  ('494C18F8-F7CE-5868-A000-B851A1C5D182', NULL, 'Unknown', NULL, 1, 7, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Insurance_Type` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('886E55C3-7640-53C3-B8FD-FEA591DCC102', NULL, 'Private', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('82283714-F7A5-5394-BF79-4B0098518757', NULL, 'Medicaid', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('03D915C2-92C4-591A-82AF-087729822EB7', NULL, 'CHIP', NULL, 1, 3, '2026-01-01 00:00:00', 'admin'),
  ('A6655AA4-4147-5D3E-BEEF-D2F91E8B4668', NULL, 'Military', NULL, 1, 4, '2026-01-01 00:00:00', 'admin'),
  ('F2B98C17-1E37-5D04-AEC3-7C2C67FE09CF', NULL, 'Uninsured', NULL, 1, 5, '2026-01-01 00:00:00', 'admin'),
  ('E147C87F-30F1-5C42-AA18-105DB71DBBC6', NULL, 'Other', NULL, 1, 6, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Nursery_Level` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('9986754A-8252-52A1-B5D0-5136E504682E', NULL, 'Well Baby', NULL, 1, 1, '2026-01-01 00:00:00', 'admin'),
  ('5241E709-B9F6-512A-8CD1-90E8E82E54E4', NULL, 'NICU', NULL, 1, 2, '2026-01-01 00:00:00', 'admin'),
  ('226B886D-4571-5AEA-A5CB-88518F649F4F', NULL, 'Intermediate Care', NULL, 1, 3, '2026-01-01 00:00:00', 'admin');

INSERT INTO `HTClassification` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `change_datetime`, `change_user_id`, `label`, `UITreeDepth`, `UITreeSequence`) VALUES
  ('A1D54BAB-E500-0000-0000-00000000001A', NULL, 'Inpatient Pass', NULL, 1, 1, '2026-01-01 00:00:00', 'admin', 'Inpatient Pass', 1, 1),
  ('A1D54BAB-E500-0000-0000-00000000001B', NULL, 'Inpatient Referred', NULL, 1, 2, '2026-01-01 00:00:00', 'admin', 'Inpatient Referred', 1, 2),
  ('A1D54BAB-E500-0000-0000-00000000003A', NULL, 'Missed Inpatient Screening', NULL, 1, 3, '2026-01-01 00:00:00', 'admin', 'Missed Inpatient Screening', 1, 3),
  ('A1D54BAB-E500-0000-0000-00000000003B', NULL, 'Inconclusive Inpatient Results', NULL, 1, 4, '2026-01-01 00:00:00', 'admin', 'Inconclusive Inpatient Results', 1, 4),
  ('A1D54BAB-E500-0000-0000-00000000003C', NULL, 'Refused Inpatient Screening', NULL, 1, 5, '2026-01-01 00:00:00', 'admin', 'Refused Inpatient Screening', 1, 5),
  ('A1D54BAB-E500-0000-0000-00000000003D', NULL, 'Transferred Out before/during Inpatient Screening', NULL, 1, 6, '2026-01-01 00:00:00', 'admin', 'Transferred Out before/during Inpatient Screening', 1, 6),
  ('A1D54BAB-E500-0000-0000-00000000003E', NULL, 'No Inpatient Information', NULL, 1, 7, '2026-01-01 00:00:00', 'admin', 'No Inpatient Information', 1, 7),
  ('A1D54BAB-E500-0000-0000-000000000040', NULL, 'Deceased before/during Inpatient Screening', NULL, 1, 8, '2026-01-01 00:00:00', 'admin', 'Deceased before/during Inpatient Screening', 1, 8),
  ('A1D54BAB-E500-0000-0000-000000000061', NULL, 'Outpatient Pass', NULL, 1, 9, '2026-01-01 00:00:00', 'admin', 'Outpatient Pass', 1, 9),
  ('A1D54BAB-E500-0000-0000-000000000062', NULL, 'Outpatient Refer', NULL, 1, 10, '2026-01-01 00:00:00', 'admin', 'Outpatient Refer', 1, 10),
  ('A1D54BAB-E500-0000-0000-000000000063', NULL, 'Outpatient Inconclusive Results', NULL, 1, 11, '2026-01-01 00:00:00', 'admin', 'Outpatient Inconclusive Results', 1, 11),
  ('A1D54BAB-E500-0000-0000-000000000064', NULL, 'Follow Up Discontinued before/during Outpatient Screening', NULL, 1, 12, '2026-01-01 00:00:00', 'admin', 'Follow Up Discontinued before/during Outpatient Screening', 1, 12),
  ('A1D54BAB-E500-0000-0000-000000000065', NULL, 'Broken Appointment for Outpatient Screening', NULL, 1, 13, '2026-01-01 00:00:00', 'admin', 'Broken Appointment for Outpatient Screening', 1, 13),
  ('A1D54BAB-E500-0000-0000-000000000066', NULL, 'Refused Outpatient Screening', NULL, 1, 14, '2026-01-01 00:00:00', 'admin', 'Refused Outpatient Screening', 1, 14),
  ('A1D54BAB-E500-0000-0000-000000000067', NULL, 'Scheduled for Outpatient Screening', NULL, 1, 15, '2026-01-01 00:00:00', 'admin', 'Scheduled for Outpatient Screening', 1, 15),
  ('A1D54BAB-E500-0000-0000-000000000068', NULL, 'Deceased before/during Outpatient Screening', NULL, 1, 16, '2026-01-01 00:00:00', 'admin', 'Deceased before/during Outpatient Screening', 1, 16),
  ('A1D54BAB-E500-0000-0000-000000000069', NULL, 'No Outpatient Information', NULL, 1, 17, '2026-01-01 00:00:00', 'admin', 'No Outpatient Information', 1, 17),
  ('A1D54BAB-E500-0000-0000-00000000006A', NULL, 'Go directly to Evaluation without Outpatient Screening', NULL, 1, 18, '2026-01-01 00:00:00', 'admin', 'Go directly to Evaluation without Outpatient Screening', 1, 18),
  ('A1D54BAB-E500-0000-0000-000000000081', NULL, 'Normal Hearing after Evaluation', NULL, 1, 19, '2026-01-01 00:00:00', 'admin', 'Normal Hearing after Evaluation', 1, 19),
  ('A1D54BAB-E500-0000-0000-000000000082', NULL, 'Follow Up Discontinued before/during Evaluation', NULL, 1, 20, '2026-01-01 00:00:00', 'admin', 'Follow Up Discontinued before/during Evaluation', 1, 20),
  ('A1D54BAB-E500-0000-0000-000000000083', NULL, 'Need to Locate for Evaluation', NULL, 1, 21, '2026-01-01 00:00:00', 'admin', 'Need to Locate for Evaluation', 1, 21),
  ('A1D54BAB-E500-0000-0000-000000000084', NULL, 'Refused Evaluation', NULL, 1, 22, '2026-01-01 00:00:00', 'admin', 'Refused Evaluation', 1, 22),
  ('A1D54BAB-E500-0000-0000-000000000085', NULL, 'Evaluation in Process', NULL, 1, 23, '2026-01-01 00:00:00', 'admin', 'Evaluation in Process', 1, 23),
  ('A1D54BAB-E500-0000-0000-000000000086', NULL, 'Confirmed Loss after Evaluation', NULL, 1, 24, '2026-01-01 00:00:00', 'admin', 'Confirmed Loss after Evaluation', 1, 24),
  ('A1D54BAB-E500-0000-0000-000000000088', NULL, 'Deceased before/during Eval', NULL, 1, 25, '2026-01-01 00:00:00', 'admin', 'Deceased before/during Eval', 1, 25),
  ('A1D54BAB-E500-0000-0000-000000000089', NULL, 'Deceased before/during Intervention', NULL, 1, 26, '2026-01-01 00:00:00', 'admin', 'Deceased before/during Intervention', 1, 26),
  ('A1D54BAB-E500-0000-0000-00000000008A', NULL, 'No Intervention Info', NULL, 1, 27, '2026-01-01 00:00:00', 'admin', 'No Intervention Info', 1, 27),
  ('A1D54BAB-E500-0000-0000-00000000008B', NULL, 'Enrolled in Intervention', NULL, 1, 28, '2026-01-01 00:00:00', 'admin', 'Enrolled in Intervention', 1, 28),
  ('A1D54BAB-E500-0000-0000-00000000008C', NULL, 'Follow Up Discontinued before/during Intervention', NULL, 1, 29, '2026-01-01 00:00:00', 'admin', 'Follow Up Discontinued before/during Intervention', 1, 29),
  ('A1D54BAB-E500-0000-0000-00000000008D', NULL, 'Refused Intervention', NULL, 1, 30, '2026-01-01 00:00:00', 'admin', 'Refused Intervention', 1, 30),
  ('A1D54BAB-E500-0000-0000-000000000096', NULL, 'Out of Jurisdiction, No Evaluation', NULL, 1, 31, '2026-01-01 00:00:00', 'admin', 'Out of Jurisdiction, No Evaluation', 1, 31);

INSERT INTO `Classification_Is_For_Stage` (`classf_code`, `stage_code`, `change_datetime`, `change_user_id`) VALUES
  ('A1D54BAB-E500-0000-0000-00000000001A', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-00000000001B', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-00000000003A', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-00000000003B', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-00000000003C', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-00000000003D', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-00000000003E', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000040', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000061', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000062', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000063', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000064', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000065', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000066', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000067', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000068', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000069', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-00000000006A', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000081', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000082', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000083', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000084', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000085', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000086', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000088', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-000000000089', 'BBBBBBBB-FA1C-4398-9230-045D3CE59665', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-00000000008A', 'BBBBBBBB-FA1C-4398-9230-045D3CE59665', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-00000000008B', 'BBBBBBBB-FA1C-4398-9230-045D3CE59665', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-00000000008C', 'BBBBBBBB-FA1C-4398-9230-045D3CE59665', '2026-01-01 00:00:00', 'admin'),
  ('A1D54BAB-E500-0000-0000-00000000008D', 'BBBBBBBB-FA1C-4398-9230-045D3CE59665', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Protocol_State` (`code`, `alt_code`, `description`, `date_obsoleted`, `visibility`, `list_order`, `UITreeDepth`, `UITreeSequence`, `UIAction`, `parent_state_code`, `label`, `change_datetime`, `change_user_id`) VALUES
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59640', NULL, 'All Children', NULL, 1, 1, 0, 1, NULL, NULL, 'All Children', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59641', NULL, 'Action Needed', NULL, 1, 2, 1, 2, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59640', 'Action Needed', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59642', NULL, 'Inpatient Screening', NULL, 1, 3, 2, 3, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59641', 'Inpatient Screening', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59643', NULL, 'Need Inpatient Screening', NULL, 1, 4, 3, 4, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59642', 'Need Inpatient Screening', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59670', NULL, 'Incomplete Inpatient', NULL, 1, 5, 3, 5, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59642', 'Incomplete Inpatient', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59672', NULL, 'Need Inpatient OAE', NULL, 1, 6, 3, 6, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59642', 'Need Inpatient OAE', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59673', NULL, 'Need Inpatient AABR', NULL, 1, 7, 3, 7, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59642', 'Need Inpatient AABR', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59649', NULL, 'Outpatient Screening', NULL, 1, 8, 2, 8, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59641', 'Outpatient Screening', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59650', NULL, 'Need Outpatient Appointment', NULL, 1, 9, 3, 9, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59649', 'Need Outpatient Appointment', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59652', NULL, 'Need Outpatient Screening', NULL, 1, 10, 3, 10, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59649', 'Need Outpatient Screening', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59651', NULL, 'Need to Locate', NULL, 1, 11, 3, 11, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59649', 'Need to Locate', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59653', NULL, 'Evaluation', NULL, 1, 12, 2, 12, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59641', 'Evaluation', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59654', NULL, 'Need Evaluation Appointment', NULL, 1, 13, 3, 13, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59653', 'Need Evaluation Appointment', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59655', NULL, 'Need Evaluation', NULL, 1, 14, 3, 14, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59653', 'Need Evaluation', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59684', NULL, 'Referred for Intervention', NULL, 1, 15, 2, 15, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59641', 'Referred for Intervention', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59685', NULL, 'Enrolled in Intervention', NULL, 1, 16, 2, 16, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59641', 'Enrolled in Intervention', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59656', NULL, 'Risk Monitoring', NULL, 1, 17, 1, 17, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59640', 'Risk Monitoring', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59657', NULL, 'No Action Needed', NULL, 1, 18, 1, 18, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59640', 'No Action Needed', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59659', NULL, 'Passed Screening', NULL, 1, 19, 2, 19, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59657', 'Passed Screening', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59660', NULL, 'Completed Evaluation', NULL, 1, 20, 2, 20, NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59657', 'Completed Evaluation', '2026-01-01 00:00:00', 'admin');

INSERT INTO `HTProtocol` (`id`, `protocol_name`, `description`, `starting_state`, `starting_stage`, `date_obsoleted`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'Default 2 Stage (Automated Pass, Manual Non-Pass)', 'Default 2 Stage (Automated Pass, Manual Non-Pass)', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', NULL, 1, '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', '2 Stage Fully Automated', '2 Stage Fully Automated', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', NULL, 2, '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', '2 Stage Manual', '2 Stage Manual', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', NULL, 3, '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', '2 Stage Inpatient Automated Only', '2 Stage Inpatient Automated Only', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', NULL, 4, '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', '2 Stage Dual Technology Auto Pass', '2 Stage Dual Technology Auto Pass', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', NULL, 5, '2026-01-01 00:00:00', 'admin');

INSERT INTO `State_Is_For_Protocol` (`protocol_id`, `state_code`, `change_datetime`, `change_user_id`) VALUES
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59640', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59641', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59642', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59670', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59672', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59673', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59649', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59651', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59653', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59654', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59684', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59685', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59656', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59657', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59659', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59660', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59640', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59641', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59642', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59670', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59672', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59673', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59649', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59651', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59653', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59654', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59684', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59685', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59656', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59657', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59659', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59660', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59640', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59641', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59642', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59670', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59672', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59673', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59649', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59651', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59653', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59654', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59684', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59685', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59656', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59657', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59659', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59660', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59640', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59641', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59642', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59670', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59672', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59673', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59649', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59651', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59653', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59654', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59684', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59685', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59656', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59657', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59659', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59660', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59640', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59641', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59642', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59670', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59672', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59673', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59649', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59651', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59653', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59654', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59684', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59685', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59656', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59657', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59659', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59660', '2026-01-01 00:00:00', 'admin');

INSERT INTO `EHDI_Stage_Is_For_Protocol` (`protocol_id`, `stage_code`, `change_datetime`, `change_user_id`) VALUES
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59665', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59666', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321600', 'BBBBBBBB-FA1C-4398-9230-045D3CE59676', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59665', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59666', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31321777', 'BBBBBBBB-FA1C-4398-9230-045D3CE59676', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59665', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59666', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D31329999', 'BBBBBBBB-FA1C-4398-9230-045D3CE59676', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59665', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59666', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132BBBB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59676', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59665', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59666', '2026-01-01 00:00:00', 'admin'),
  ('ABABABAB-FA1C-4398-9230-045D3132E2E2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59676', '2026-01-01 00:00:00', 'admin');

INSERT INTO `State_Transition` (`code`, `from_state_code`, `to_state_code`, `precendence`, `explanation`, `transition_action`, `suggestion_level`, `date_obsoleted`, `change_tstatus_to`, `protocol_id`, `transition_name`, `change_datetime`, `change_user_id`) VALUES
  ('BBBBBBBB-FA1C-EEEE-EEEE-045D3CE59127', 'BBBBBBBB-FA1C-4398-9230-045D3CE59670', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', 1, 'Missed inpatient screening', 'A', NULL, NULL, NULL, NULL, 'Missed Inpatient Auto', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE596A5', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', 2, 'Missed', 'M', NULL, NULL, NULL, NULL, 'Missed from NIS to NOA', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE596AA', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', 'BBBBBBBB-FA1C-4398-9230-045D3CE59651', 3, 'Need to Locate', 'M', NULL, NULL, NULL, NULL, 'Need To Locate from NOA to N2L', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE596AB', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', 'BBBBBBBB-FA1C-4398-9230-045D3CE59651', 4, 'Need to Locate', 'M', NULL, NULL, NULL, NULL, 'Need To Locate from NOS to N2L', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59657', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', 5, 'Outpatient Screening Scheduled', 'M', NULL, NULL, NULL, NULL, 'Appt Made from NOA to NOS', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE59676', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'BBBBBBBB-FA1C-4398-9230-045D3CE59654', 6, 'Evaluation without Screening', 'M', NULL, NULL, NULL, NULL, 'Eval Without Scrn from NIS to NEA', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE596B2', 'BBBBBBBB-FA1C-4398-9230-045D3CE59650', 'BBBBBBBB-FA1C-4398-9230-045D3CE59654', 7, 'Evaluation without Screening', 'M', NULL, NULL, NULL, NULL, 'Eval Without Scrn from NOA to NEA', '2026-01-01 00:00:00', 'admin'),
  ('BBBBBBBB-FA1C-4398-9230-045D3CE596B3', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', 'BBBBBBBB-FA1C-4398-9230-045D3CE59654', 8, 'Evaluation without Screening', 'M', NULL, NULL, NULL, NULL, 'Eval Without Scrn from NOS to NEA', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Test_Type_Is_For_Stage` (`test_type_code`, `stage_code`, `change_datetime`, `change_user_id`) VALUES
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59601', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59602', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59699', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59603', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59601', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59602', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59699', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59603', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59601', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59602', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59699', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59604', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59605', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59606', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59607', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE59608', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE5960A', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE5960B', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE5960C', 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE596C0', 'BBBBBBBB-FA1C-4398-9230-045D3CE59676', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE596CE', 'BBBBBBBB-FA1C-4398-9230-045D3CE59676', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE596CF', 'BBBBBBBB-FA1C-4398-9230-045D3CE59676', '2026-01-01 00:00:00', 'admin'),
  ('DAF0BBBB-FA1C-4398-9230-045D3CE5969E', 'BBBBBBBB-FA1C-4398-9230-045D3CE59676', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Test_Result_Is_For_Test_Type` (`result_code`, `type_code`, `change_datetime`, `change_user_id`) VALUES
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE59601', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE59601', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE59601', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59604', 'DAF0BBBB-FA1C-4398-9230-045D3CE59601', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59612', 'DAF0BBBB-FA1C-4398-9230-045D3CE59601', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59613', 'DAF0BBBB-FA1C-4398-9230-045D3CE59601', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59614', 'DAF0BBBB-FA1C-4398-9230-045D3CE59601', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59608', 'DAF0BBBB-FA1C-4398-9230-045D3CE59601', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE59602', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE59602', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE59602', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59604', 'DAF0BBBB-FA1C-4398-9230-045D3CE59602', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59612', 'DAF0BBBB-FA1C-4398-9230-045D3CE59602', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59613', 'DAF0BBBB-FA1C-4398-9230-045D3CE59602', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59614', 'DAF0BBBB-FA1C-4398-9230-045D3CE59602', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59608', 'DAF0BBBB-FA1C-4398-9230-045D3CE59602', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE59699', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE59699', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE59699', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59604', 'DAF0BBBB-FA1C-4398-9230-045D3CE59699', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59612', 'DAF0BBBB-FA1C-4398-9230-045D3CE59699', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59613', 'DAF0BBBB-FA1C-4398-9230-045D3CE59699', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59614', 'DAF0BBBB-FA1C-4398-9230-045D3CE59699', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59608', 'DAF0BBBB-FA1C-4398-9230-045D3CE59699', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE59604', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE59604', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE59604', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59604', 'DAF0BBBB-FA1C-4398-9230-045D3CE59604', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59612', 'DAF0BBBB-FA1C-4398-9230-045D3CE59604', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59613', 'DAF0BBBB-FA1C-4398-9230-045D3CE59604', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59614', 'DAF0BBBB-FA1C-4398-9230-045D3CE59604', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59608', 'DAF0BBBB-FA1C-4398-9230-045D3CE59604', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59605', 'DAF0BBBB-FA1C-4398-9230-045D3CE59605', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59606', 'DAF0BBBB-FA1C-4398-9230-045D3CE59605', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59607', 'DAF0BBBB-FA1C-4398-9230-045D3CE59605', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59609', 'DAF0BBBB-FA1C-4398-9230-045D3CE59605', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59611', 'DAF0BBBB-FA1C-4398-9230-045D3CE59605', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59610', 'DAF0BBBB-FA1C-4398-9230-045D3CE59605', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59608', 'DAF0BBBB-FA1C-4398-9230-045D3CE59605', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59604', 'DAF0BBBB-FA1C-4398-9230-045D3CE59605', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59612', 'DAF0BBBB-FA1C-4398-9230-045D3CE59605', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE59606', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE59606', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE59606', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59604', 'DAF0BBBB-FA1C-4398-9230-045D3CE59606', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59612', 'DAF0BBBB-FA1C-4398-9230-045D3CE59606', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59613', 'DAF0BBBB-FA1C-4398-9230-045D3CE59606', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59614', 'DAF0BBBB-FA1C-4398-9230-045D3CE59606', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59608', 'DAF0BBBB-FA1C-4398-9230-045D3CE59606', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE59607', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE59607', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE59607', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59604', 'DAF0BBBB-FA1C-4398-9230-045D3CE59607', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59612', 'DAF0BBBB-FA1C-4398-9230-045D3CE59607', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59613', 'DAF0BBBB-FA1C-4398-9230-045D3CE59607', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59614', 'DAF0BBBB-FA1C-4398-9230-045D3CE59607', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59608', 'DAF0BBBB-FA1C-4398-9230-045D3CE59607', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE59608', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE59608', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE59608', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59604', 'DAF0BBBB-FA1C-4398-9230-045D3CE59608', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59612', 'DAF0BBBB-FA1C-4398-9230-045D3CE59608', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59613', 'DAF0BBBB-FA1C-4398-9230-045D3CE59608', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59614', 'DAF0BBBB-FA1C-4398-9230-045D3CE59608', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59608', 'DAF0BBBB-FA1C-4398-9230-045D3CE59608', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960A', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960A', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960A', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59604', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960A', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59612', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960A', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59613', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960A', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59614', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960A', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59608', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960A', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960B', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960B', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960B', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59604', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960B', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59612', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960B', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59613', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960B', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59614', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960B', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59608', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960B', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960C', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960C', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960C', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59604', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960C', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59612', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960C', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59613', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960C', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59614', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960C', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59608', 'DAF0BBBB-FA1C-4398-9230-045D3CE5960C', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59601', 'DAF0BBBB-FA1C-4398-9230-045D3CE59603', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59602', 'DAF0BBBB-FA1C-4398-9230-045D3CE59603', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59603', 'DAF0BBBB-FA1C-4398-9230-045D3CE59603', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59604', 'DAF0BBBB-FA1C-4398-9230-045D3CE59603', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59612', 'DAF0BBBB-FA1C-4398-9230-045D3CE59603', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59613', 'DAF0BBBB-FA1C-4398-9230-045D3CE59603', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59614', 'DAF0BBBB-FA1C-4398-9230-045D3CE59603', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59615', 'DAF0BBBB-FA1C-4398-9230-045D3CE596C0', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59616', 'DAF0BBBB-FA1C-4398-9230-045D3CE596C0', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59617', 'DAF0BBBB-FA1C-4398-9230-045D3CE596C0', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59800', 'DAF0BBBB-FA1C-4398-9230-045D3CE596C0', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59615', 'DAF0BBBB-FA1C-4398-9230-045D3CE596CE', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59616', 'DAF0BBBB-FA1C-4398-9230-045D3CE596CE', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59617', 'DAF0BBBB-FA1C-4398-9230-045D3CE596CE', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59800', 'DAF0BBBB-FA1C-4398-9230-045D3CE596CE', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59615', 'DAF0BBBB-FA1C-4398-9230-045D3CE596CF', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59616', 'DAF0BBBB-FA1C-4398-9230-045D3CE596CF', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59617', 'DAF0BBBB-FA1C-4398-9230-045D3CE596CF', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59800', 'DAF0BBBB-FA1C-4398-9230-045D3CE596CF', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59615', 'DAF0BBBB-FA1C-4398-9230-045D3CE5969E', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59616', 'DAF0BBBB-FA1C-4398-9230-045D3CE5969E', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59617', 'DAF0BBBB-FA1C-4398-9230-045D3CE5969E', '2026-01-01 00:00:00', 'admin'),
  ('FAD0BBBB-FA1C-4398-9230-045D3CE59800', 'DAF0BBBB-FA1C-4398-9230-045D3CE5969E', '2026-01-01 00:00:00', 'admin');

INSERT INTO `MCR_Method_Preset` (`id`, `description`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC00', 'Ranked by Result only', 1, '2026-01-01 00:00:00', 'admin'),
  ('FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC01', 'Ranked by AABR First then Result', 2, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Result_Computation_Method` (`id`, `description`, `ears_to_consider`, `age_of_tests_to_consider`, `test_age_function`, `max_nicu_level_function`, `list_order`, `state_code`, `method_enabled`, `preset_id`, `stage_code`, `change_datetime`, `change_user_id`) VALUES
  ('C1414BAD-3DE2-5CC5-AE3E-BF857ED59444', 'Inpatient Head Result', 'B', NULL, NULL, NULL, 1, 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'Y', 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC00', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('DB2A71BC-A305-5126-9A9C-AEFF6E1DD2C4', 'Inpatient Left Result', 'L', NULL, NULL, NULL, 2, 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'Y', 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC00', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('B715D379-945F-5DB2-8AFE-6C029286EA4D', 'Inpatient Right Result', 'R', NULL, NULL, NULL, 3, 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'Y', 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC00', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('842F4AF9-07A6-53E1-839F-3FC9590D1A56', 'Outpatient Head Result', 'B', NULL, NULL, NULL, 4, 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', 'Y', 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC00', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('A60141A5-8863-5A5D-AF57-E26AC6080A46', 'Outpatient Left Result', 'L', NULL, NULL, NULL, 5, 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', 'Y', 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC00', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('D27D0C40-55B1-5B00-9178-83BAFE875199', 'Outpatient Right Result', 'R', NULL, NULL, NULL, 6, 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', 'Y', 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC00', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('69E554BD-C58B-562A-B58C-A4EB7E676465', 'Inpatient Head Result', 'B', NULL, NULL, NULL, 7, 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'Y', 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC01', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('41A23A67-7B8D-537E-A807-471C5E637176', 'Inpatient Left Result', 'L', NULL, NULL, NULL, 8, 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'Y', 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC01', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('C1EC7A88-DFCE-5397-BEE3-C65EA6C50D94', 'Inpatient Right Result', 'R', NULL, NULL, NULL, 9, 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', 'Y', 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC01', 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', '2026-01-01 00:00:00', 'admin'),
  ('35C8F3EA-6A0A-5F3C-A018-5949FEE6A391', 'Outpatient Head Result', 'B', NULL, NULL, NULL, 10, 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', 'Y', 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC01', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('17190FA9-74EE-5A5C-8AE0-095FEEB0219E', 'Outpatient Left Result', 'L', NULL, NULL, NULL, 11, 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', 'Y', 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC01', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('D1B0C2FD-8D18-52B4-BD9A-E3F297EEA480', 'Outpatient Right Result', 'R', NULL, NULL, NULL, 12, 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', 'Y', 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC01', 'BBBBBBBB-FA1C-4398-9230-045D3CE59652', '2026-01-01 00:00:00', 'admin'),
  ('CAFE0BAD-FA1C-4398-9230-045F3CA22207', 'Left Disposition', 'L', NULL, NULL, NULL, 13, 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', 'Y', NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('CAFE0BAD-FA1C-4398-9230-045F3CA22208', 'Right Disposition', 'R', NULL, NULL, NULL, 14, 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', 'Y', NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin'),
  ('CAFE0BAD-FA1C-4398-9230-045F3CA22209', 'SF Disposition', 'B', NULL, NULL, NULL, 15, 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', 'Y', NULL, 'BBBBBBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Risk_Indicator_Group` (`id`, `label`, `list_order`, `description`, `change_datetime`, `change_user_id`, `facility_id`) VALUES
  ('A4D5A1F5-A215-4779-9BE3-9DCF82CFBD8E', 'Risk Indicators', 1, 'Risk Indicators', '2026-01-01 00:00:00', 'admin', NULL);

INSERT INTO `Risk_Indicator` (`id`, `label`, `description`, `list_order`, `visibility`, `risk_level`, `default_value`, `required`, `auto_fill_condition`, `change_datetime`, `change_user_id`, `group_id`) VALUES
  ('A0C0BBB1-FA1C-4398-9230-045D3CE59602', 'NICU > 48 hrs', 'NICU stay of more than 48 hours', 1, 1, 1, 'N', 'N', NULL, '2026-01-01 00:00:00', 'admin', 'A4D5A1F5-A215-4779-9BE3-9DCF82CFBD8E'),
  ('A0C0BBB1-FA1C-4398-9230-045D3CE59605', 'Birth Weight', 'Low birth weight', 2, 1, 1, 'N', 'N', NULL, '2026-01-01 00:00:00', 'admin', 'A4D5A1F5-A215-4779-9BE3-9DCF82CFBD8E');

INSERT INTO `Letter` (`id`, `title`, `description`, `use_criteria`, `date_obsoleted`, `letter_type`, `recipient_role`, `list_order`, `change_datetime`, `change_user_id`) VALUES
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59800', 'Inpatient Pass PC', 'Inpatient Pass PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59800', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 1, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59801', 'Inpatient Pass Physician', 'Inpatient Pass Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59801', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 2, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59802', 'Inpatient Refer PC', 'Inpatient Refer PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59802', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 3, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59803', 'Inpatient Refer Physician', 'Inpatient Refer Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59803', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 4, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59804', 'Inpatient Refusal PC', 'Inpatient Refusal PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59804', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 5, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59805', 'Inpatient Refusal Physician', 'Inpatient Refusal Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59805', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 6, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59806', 'Inpatient Missed PC', 'Inpatient Missed PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59806', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 7, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59807', 'Inpatient Missed Physician', 'Inpatient Missed Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59807', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 8, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59808', 'Outpatient Broken Appt PC', 'Outpatient Broken Appt PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59808', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 9, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59809', 'Outpatient Broken Appt Physician', 'Outpatient Broken Appt Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59809', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 10, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5980A', 'Contact Attempt PC', 'Contact Attempt PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE5980A', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 11, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5980B', 'Contact Attempt Physician', 'Contact Attempt Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE5980B', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 12, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5980C', 'Outpatient Pass PC', 'Outpatient Pass PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE5980C', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 13, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5980D', 'Outpatient Pass Physician', 'Outpatient Pass Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE5980D', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 14, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5980E', 'Outpatient Refusal PC', 'Outpatient Refusal PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE5980E', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 15, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5980F', 'Outpatient Refusal Physician', 'Outpatient Refusal Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE5980F', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 16, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59810', 'Dx ABRRefer PC', 'Dx ABRRefer PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59810', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 17, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59811', 'Dx ABRRefer Physician', 'Dx ABRRefer Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59811', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 18, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59812', 'Behavioral Refer PC', 'Behavioral Refer PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59812', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 19, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59813', 'Behavioral Refer Physician', 'Behavioral Refer Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59813', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 20, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59814', 'Risk Monitor PC', 'Risk Monitor PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59814', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 21, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59815', 'Risk Monitor Physician', 'Risk Monitor Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59815', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 22, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59816', 'Custom Letter1PC', 'Custom Letter1PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59816', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 23, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59817', 'Custom Letter2PC', 'Custom Letter2PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59817', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 24, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59818', 'Custom Letter3PC', 'Custom Letter3PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59818', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 25, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59819', 'Custom Letter1Physician', 'Custom Letter1Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59819', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 26, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5981A', 'Custom Letter2Physician', 'Custom Letter2Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE5981A', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 27, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5981B', 'Custom Letter3Physician', 'Custom Letter3Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE5981B', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 28, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5981C', 'EIRefer PC', 'EIRefer PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE5981C', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 29, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5981D', 'EIRefer Physician', 'EIRefer Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE5981D', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 30, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5981E', 'OAERefer PC', 'OAERefer PC', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE5981E', 'CAAABBBB-FA1C-4398-9230-045D3CE59657', 31, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5981F', 'OAERefer Physician', 'OAERefer Physician', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE5981F', 'CAAABBBB-FA1C-4398-9230-045D3CE59645', 32, '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59820', 'EIProgram Letter', 'EIProgram Letter', NULL, NULL, 'CCCCCCCC-FA1C-4398-9230-045D3CE59820', 'CAAABBBB-FA1C-4398-9230-045D3CE59648', 33, '2026-01-01 00:00:00', 'admin');

INSERT INTO `User_Group` (`id`, `description`, `change_datetime`, `change_user_id`) VALUES
  ('F18F29CE-A67B-4871-90E5-92620118DE17', 'Administrators', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E647', 'Data Entry Staff', '2026-01-01 00:00:00', 'admin'),
  ('EFB33BF6-E034-4534-9413-92620118EE34', 'Screeners', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB30', 'Merge Staff', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E758', 'View Only Staff', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', 'Facility Administrators', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Access_Right` (`id`, `description`, `change_datetime`, `change_user_id`) VALUES
  ('76E0614A-B0B2-552A-8A7B-0152FDF21A7D', 'Baby', '2026-01-01 00:00:00', 'admin'),
  ('318ADEC5-DE48-5F78-B862-BC77DD2357F0', 'Diagnostics', '2026-01-01 00:00:00', 'admin'),
  ('3F8C99FF-A721-5537-9A1E-1776538BB597', 'Reports', '2026-01-01 00:00:00', 'admin'),
  ('B5EE00A5-0BBA-59FB-9871-E6D178A96C77', 'Letters', '2026-01-01 00:00:00', 'admin'),
  ('E0E3BF56-197D-500E-BE3A-2400F5DC8C39', 'Merge Data', '2026-01-01 00:00:00', 'admin'),
  ('FDD4487C-25F1-415A-87CA-92620119125E', 'System Administrator', '2026-01-01 00:00:00', 'admin'),
  ('E05A6176-EDD7-5F2F-857B-5481041F1710', 'Facility Administrator', '2026-01-01 00:00:00', 'admin'),
  ('C0D94009-60AA-50EA-A410-59E6F85E1DF9', 'Tools', '2026-01-01 00:00:00', 'admin'),
  ('516C4F07-304F-58C2-902D-C7397C7D3FDF', 'Advanced Tools', '2026-01-01 00:00:00', 'admin'),
  ('E9038F6B-5478-5B84-A0AF-912AF0A762DA', 'Add New Records', '2026-01-01 00:00:00', 'admin'),
  ('826C4B7B-60DD-5975-8AD0-0954BE73CDA8', 'Edit Existing Records', '2026-01-01 00:00:00', 'admin'),
  ('7DA803BC-0038-580B-BD28-5296234FCFD1', 'State / Regional Transfer', '2026-01-01 00:00:00', 'admin'),
  ('0C986E92-3156-5566-9596-FF0AE952FAC9', 'Record Combination', '2026-01-01 00:00:00', 'admin'),
  ('81656D1E-E4CD-55DB-BDC7-073BE429F04E', 'Medical People Settings', '2026-01-01 00:00:00', 'admin'),
  ('66123486-7C35-5B9A-AA92-1B80446A8778', 'Screening', '2026-01-01 00:00:00', 'admin'),
  ('195D26E3-C01F-5889-B3CD-56C472852E69', 'Clear Merge Data', '2026-01-01 00:00:00', 'admin'),
  ('7640B00F-1407-566C-86FF-203794154100', 'Resolve Merge Data', '2026-01-01 00:00:00', 'admin'),
  ('D28C1AD9-BDB5-5F85-A50D-581C71287A71', 'External Links', '2026-01-01 00:00:00', 'admin'),
  ('3983B539-866A-59F5-8F0D-AAB67A0CF3D1', 'Lab Testing', '2026-01-01 00:00:00', 'admin'),
  ('25D9892B-F1A4-524B-9A5C-3173A726C923', 'CDC Report', '2026-01-01 00:00:00', 'admin'),
  ('AD828C7A-A4E3-557E-9FFB-6547535AC12D', 'Intervention', '2026-01-01 00:00:00', 'admin'),
  ('9231A8C0-90ED-4A1D-BC6D-2A65D1A76F9E', 'Administration', '2026-01-01 00:00:00', 'admin');

INSERT INTO `User_Group_Possesses_Access_Right` (`user_group_id`, `access_right_id`, `change_datetime`, `change_user_id`) VALUES
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '76E0614A-B0B2-552A-8A7B-0152FDF21A7D', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '318ADEC5-DE48-5F78-B862-BC77DD2357F0', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '3F8C99FF-A721-5537-9A1E-1776538BB597', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', 'B5EE00A5-0BBA-59FB-9871-E6D178A96C77', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', 'E0E3BF56-197D-500E-BE3A-2400F5DC8C39', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', 'FDD4487C-25F1-415A-87CA-92620119125E', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', 'E05A6176-EDD7-5F2F-857B-5481041F1710', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', 'C0D94009-60AA-50EA-A410-59E6F85E1DF9', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '516C4F07-304F-58C2-902D-C7397C7D3FDF', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', 'E9038F6B-5478-5B84-A0AF-912AF0A762DA', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '826C4B7B-60DD-5975-8AD0-0954BE73CDA8', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '7DA803BC-0038-580B-BD28-5296234FCFD1', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '0C986E92-3156-5566-9596-FF0AE952FAC9', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '81656D1E-E4CD-55DB-BDC7-073BE429F04E', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '66123486-7C35-5B9A-AA92-1B80446A8778', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '195D26E3-C01F-5889-B3CD-56C472852E69', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '7640B00F-1407-566C-86FF-203794154100', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', 'D28C1AD9-BDB5-5F85-A50D-581C71287A71', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '3983B539-866A-59F5-8F0D-AAB67A0CF3D1', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '25D9892B-F1A4-524B-9A5C-3173A726C923', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', 'AD828C7A-A4E3-557E-9FFB-6547535AC12D', '2026-01-01 00:00:00', 'admin'),
  ('F18F29CE-A67B-4871-90E5-92620118DE17', '9231A8C0-90ED-4A1D-BC6D-2A65D1A76F9E', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E647', '76E0614A-B0B2-552A-8A7B-0152FDF21A7D', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E647', '318ADEC5-DE48-5F78-B862-BC77DD2357F0', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E647', '3F8C99FF-A721-5537-9A1E-1776538BB597', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E647', 'B5EE00A5-0BBA-59FB-9871-E6D178A96C77', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E647', 'E9038F6B-5478-5B84-A0AF-912AF0A762DA', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E647', '826C4B7B-60DD-5975-8AD0-0954BE73CDA8', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E647', '66123486-7C35-5B9A-AA92-1B80446A8778', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E647', '3983B539-866A-59F5-8F0D-AAB67A0CF3D1', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E647', 'AD828C7A-A4E3-557E-9FFB-6547535AC12D', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E647', 'D28C1AD9-BDB5-5F85-A50D-581C71287A71', '2026-01-01 00:00:00', 'admin'),
  ('EFB33BF6-E034-4534-9413-92620118EE34', '76E0614A-B0B2-552A-8A7B-0152FDF21A7D', '2026-01-01 00:00:00', 'admin'),
  ('EFB33BF6-E034-4534-9413-92620118EE34', '66123486-7C35-5B9A-AA92-1B80446A8778', '2026-01-01 00:00:00', 'admin'),
  ('EFB33BF6-E034-4534-9413-92620118EE34', 'E9038F6B-5478-5B84-A0AF-912AF0A762DA', '2026-01-01 00:00:00', 'admin'),
  ('EFB33BF6-E034-4534-9413-92620118EE34', '826C4B7B-60DD-5975-8AD0-0954BE73CDA8', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB30', '76E0614A-B0B2-552A-8A7B-0152FDF21A7D', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB30', '3F8C99FF-A721-5537-9A1E-1776538BB597', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB30', 'E0E3BF56-197D-500E-BE3A-2400F5DC8C39', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB30', '7640B00F-1407-566C-86FF-203794154100', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB30', '195D26E3-C01F-5889-B3CD-56C472852E69', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB30', '0C986E92-3156-5566-9596-FF0AE952FAC9', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E758', '76E0614A-B0B2-552A-8A7B-0152FDF21A7D', '2026-01-01 00:00:00', 'admin'),
  ('3324FE7B-97DE-421F-8F2F-92620118E758', '3F8C99FF-A721-5537-9A1E-1776538BB597', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', '76E0614A-B0B2-552A-8A7B-0152FDF21A7D', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', '318ADEC5-DE48-5F78-B862-BC77DD2357F0', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', '3F8C99FF-A721-5537-9A1E-1776538BB597', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', 'B5EE00A5-0BBA-59FB-9871-E6D178A96C77', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', 'E0E3BF56-197D-500E-BE3A-2400F5DC8C39', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', 'E05A6176-EDD7-5F2F-857B-5481041F1710', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', 'C0D94009-60AA-50EA-A410-59E6F85E1DF9', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', 'E9038F6B-5478-5B84-A0AF-912AF0A762DA', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', '826C4B7B-60DD-5975-8AD0-0954BE73CDA8', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', '0C986E92-3156-5566-9596-FF0AE952FAC9', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', '81656D1E-E4CD-55DB-BDC7-073BE429F04E', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', '66123486-7C35-5B9A-AA92-1B80446A8778', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', '7640B00F-1407-566C-86FF-203794154100', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', 'D28C1AD9-BDB5-5F85-A50D-581C71287A71', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', '3983B539-866A-59F5-8F0D-AAB67A0CF3D1', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', '25D9892B-F1A4-524B-9A5C-3173A726C923', '2026-01-01 00:00:00', 'admin'),
  ('2CCCF800-EDCF-443C-9FE1-944600B4EB31', 'AD828C7A-A4E3-557E-9FFB-6547535AC12D', '2026-01-01 00:00:00', 'admin');

INSERT INTO `HT_Parameter` (`code`, `task_area`, `param_name`, `task`, `description`, `site_settable`, `facility_settable`, `group_settable`, `user_settable`, `system_wide_default`, `data_domain`, `UIentry_type`, `change_datetime`, `change_user_id`) VALUES
  ('4415242A-BBBB-4398-9230-045D3CE59607', 'System', 'Welcome Message', 'System', 'Text shown on the start page', 'Y', 'N', 'N', 'N', '', 'STRING', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE59608', 'System', 'Introduction', 'System', 'Introduction text', 'Y', 'N', 'N', 'N', '', 'STRING', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE59609', 'System', 'HiTrack Overview', 'System', 'Overview text', 'Y', 'N', 'N', 'N', '', 'STRING', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE59630', 'Tools', 'Back up path', 'System', 'Folder for database backups', 'Y', 'N', 'N', 'N', '', 'FOLDER_PATH', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE59631', 'Baby Demographics', 'Nursery Level Auto-Fill', 'Baby Demographics', 'Nursery level filled in for new babies', 'Y', 'Y', 'Y', 'Y', '', 'NURSERY_LEVEL', 'A', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE59632', 'Tools', 'Transfer path', 'Transfers', 'Folder for data transfer files', 'Y', 'Y', 'N', 'N', '', 'FOLDER_PATH', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE59FAD', 'Transfers', 'Public Key', 'Transfers', 'Public key for transfer files', 'Y', 'N', 'N', 'N', '', 'STRING', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A630', 'MCR', 'MCR Calculation Range', 'MCR', 'Days before determination counted in the current MCR window (0 = all)', 'Y', 'N', 'N', 'N', '0', 'INTEGER', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A631', 'Advanced Settings', 'Show Audiograms', 'Display', 'Show audiograms', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A63E', 'MCR', 'Selected MCR Method Preset', 'MCR', 'Preset of MCR methods used', 'Y', 'N', 'N', 'N', 'FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC01', 'STRING', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A800', 'Letters', 'Left Letter Margin (inches)', 'Letters', 'Left margin of letters', 'Y', 'Y', 'N', 'N', '1', 'FLOAT', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A801', 'Letters', 'Right Letter Margin (inches)', 'Letters', 'Right margin of letters', 'Y', 'Y', 'N', 'N', '1', 'FLOAT', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A802', 'Letters', 'Top Letter Margin (inches)', 'Letters', 'Top margin of letters', 'Y', 'Y', 'N', 'N', '1', 'FLOAT', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A803', 'Letters', 'Bottom Letter Margin (inches)', 'Letters', 'Bottom margin of letters', 'Y', 'Y', 'N', 'N', '1', 'FLOAT', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A804', 'System', 'Centralized Database', 'System', 'Database shared by several facilities', 'Y', 'N', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A805', 'Tools', 'Export PI Path', 'Transfers', 'Folder for program information exports', 'Y', 'Y', 'N', 'N', '', 'FOLDER_PATH', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A814', 'System', 'Log User Views', 'System', 'Log each baby record a user views', 'Y', 'N', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A815', 'Security', 'Password Expiration Days', 'Security', 'Days before a password expires (0 = never)', 'Y', 'N', 'N', 'N', '0', 'INTEGER', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A816', 'Transfers', 'DataTransfer Email Contact', 'Transfers', 'Destination e-mail address for state data transfers', 'Y', 'Y', 'N', 'N', '', 'STRING', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A818', 'Advanced Settings', 'Broken Appointment Days', 'Tracking', 'Days after which a missed appointment counts as broken', 'Y', 'Y', 'N', 'N', '30', 'INTEGER', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A820', 'Auto Email SMTP', 'Auto Email SMTP Enabled', 'Auto Email SMTP', 'Send e-mail through SMTP', 'Y', 'Y', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A821', 'Auto Email SMTP', 'Sender Email Address', 'Auto Email SMTP', 'Sender address', 'Y', 'Y', 'N', 'N', '', 'STRING', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A822', 'Auto Email SMTP', 'SMTP Server', 'Auto Email SMTP', 'SMTP server', 'Y', 'Y', 'N', 'N', '', 'STRING', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A823', 'Auto Email SMTP', 'SMTP Server Username', 'Auto Email SMTP', 'SMTP user name', 'Y', 'Y', 'N', 'N', '', 'STRING', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A824', 'Auto Email SMTP', 'SMTP Server Password', 'Auto Email SMTP', 'SMTP password', 'Y', 'Y', 'N', 'N', '', 'STRING', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A825', 'Auto Email SMTP', 'SMTP Server Domain', 'Auto Email SMTP', 'SMTP domain', 'Y', 'Y', 'N', 'N', '', 'STRING', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A826', 'Auto Email SMTP', 'Use SSL Connection', 'Auto Email SMTP', 'Use SSL for SMTP', 'Y', 'Y', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A827', 'Auto Email SMTP', 'Port Number', 'Auto Email SMTP', 'SMTP port', 'Y', 'Y', 'N', 'N', '25', 'INTEGER', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A828', 'Auto Email SMTP', 'Authentication', 'Auto Email SMTP', 'SMTP authentication method', 'Y', 'Y', 'N', 'N', '0', 'INTEGER', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A829', 'Auto Email MAPI', 'Auto Email MAPI Enabled', 'Auto Email MAPI', 'Send e-mail through MAPI', 'Y', 'Y', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A83D', 'Security', 'Account Lockout', 'Security', 'Disable an account after repeated failed logins', 'Y', 'N', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('4415242A-BBBB-4398-9230-045D3CE5A844', 'Transfers', 'Sending Facility Keeps Access After Transfer', 'Transfers', 'A facility keeps access to babies it transfers out', 'Y', 'N', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('849C650B-2FBE-5F9B-820C-BB74DB0DC25A', 'Advanced Settings', 'Include IP Babies in Reports', 'Reports', 'Include babies needing inpatient screening in reports', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('6FE04EA8-A796-54B3-9627-4BEE82ACA582', 'Letters', 'Include IP Babies in Letters', 'Letters', 'Include babies needing inpatient screening in letters', 'Y', 'Y', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('32EEE735-930C-55CF-8C38-CD49EA1E9086', 'Advanced Settings', 'Required Field Color', 'Display', 'Colour of required fields (R|G|B)', 'Y', 'Y', 'Y', 'Y', '255|255|192', 'COLOR', 'P', '2026-01-01 00:00:00', 'admin'),
  ('C6112A16-3D84-5BFB-8A9E-1B26A74C13C0', 'Advanced Settings', 'DB Timeout', 'System', 'Database command timeout in seconds', 'Y', 'Y', 'Y', 'Y', '60', 'INTEGER', 'P', '2026-01-01 00:00:00', 'admin'),
  ('9B8D09F4-F9C1-57F1-BFA1-FF52A558C65C', 'Advanced Settings', 'Birth Weight In Pounds', 'Data Entry', 'Enter birth weight in pounds and ounces', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('C8A0DAF6-E375-5868-AF6E-9A217164C6DA', 'Advanced Settings', 'Baby Minimum DOB', 'Data Entry', 'Earliest date of birth accepted for a new baby', 'Y', 'Y', 'N', 'N', '2000-01-01', 'DATETIME', 'P', '2026-01-01 00:00:00', 'admin'),
  ('BA445C62-F033-5489-87F4-6A17E616080A', 'Advanced Settings', 'Automatic Risk Indicators', 'Data Entry', 'Fill risk indicators automatically', 'Y', 'Y', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('6F08CF26-D40F-51EF-8F06-4898F0653BFA', 'Letters', 'Use MS Word for Letters', 'Letters', 'Generate letters with Microsoft Word', 'Y', 'Y', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('133C116B-DC2D-5A6F-96E1-73F18A58D9AA', 'Screening Test', 'Test Type Auto-fill', 'Screening Test', 'Test type filled in for new screenings', 'Y', 'Y', 'Y', 'Y', '', 'VWSCREENINGTESTTYPES', 'A', '2026-01-01 00:00:00', 'admin'),
  ('DC9B3911-DA9A-597D-B418-1FD8392B2EB4', 'Baby List', 'Show Folder Counts', 'Display', 'Show baby counts on folders', 'Y', 'Y', 'Y', 'Y', 'Y', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('D7D41688-0D87-5BE8-95CB-C44CA0A6644E', 'Advanced Settings', 'Primary Contact Required', 'Data Entry', 'A baby record needs a primary contact', 'Y', 'Y', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('50589C98-AF64-5ED3-ADCC-CFF5EB03F198', 'Letters', 'PC Info On Physician Letters', 'Letters', 'Print primary contact information on physician letters', 'Y', 'Y', 'N', 'N', 'Y', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('24034606-3A67-584F-A9C9-CC0E0A2F6F6C', 'Letters', 'Med ID On Physician Letters', 'Letters', 'Print the medical ID on physician letters', 'Y', 'Y', 'N', 'N', 'Y', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('99675BA9-D6C1-585C-B256-C2865BB4D8FA', 'Baby Demographics', 'Insurance Auto-Fill', 'Baby Demographics', 'Insurance type filled in for new babies', 'Y', 'Y', 'Y', 'Y', '', 'INSURANCE_TYPE', 'A', '2026-01-01 00:00:00', 'admin'),
  ('76FDD550-42E6-51B7-AA6F-DFC224FDD524', 'Transfers', 'Encryption Key', 'Transfers', 'Key for state data transfer files', 'Y', 'Y', 'N', 'N', '', 'STRING', 'P', '2026-01-01 00:00:00', 'admin'),
  ('CD0A8F3B-02D7-5EBF-8852-D75BDB38D938', 'Baby Demographics', 'Birth Facility Auto-Fill', 'Baby Demographics', 'Birth facility filled in for new babies', 'Y', 'Y', 'Y', 'Y', '', 'FACILITY', 'A', '2026-01-01 00:00:00', 'admin'),
  ('60D79444-866A-5225-880F-74A0322C9BAA', 'Screening Test', 'Screening Facility Auto-Fill', 'Screening Test', 'Screening facility filled in for new screenings', 'Y', 'Y', 'Y', 'Y', '', 'FACILITY', 'A', '2026-01-01 00:00:00', 'admin'),
  ('F6FCB577-12AB-5007-B1E7-53C9EE244310', 'Advanced Settings', 'Auto Logout Time', 'Security', 'Minutes of inactivity before logout (0 = never)', 'Y', 'Y', 'Y', 'Y', '0', 'INTEGER', 'P', '2026-01-01 00:00:00', 'admin'),
  ('36BE3EBC-837D-53EC-AC2D-E496A59A7CAF', 'Baby List', 'Starting DOB Filter', 'Display', 'Months back for the default date of birth filter (0 = none)', 'Y', 'Y', 'Y', 'Y', '0', 'INTEGER', 'P', '2026-01-01 00:00:00', 'admin'),
  ('AE74FE25-052F-542B-9114-AD064719BA82', 'Baby List', 'Show Quick Add', 'Display', 'Show quick add shortcuts', 'Y', 'Y', 'Y', 'Y', 'Y', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('8025657B-9A68-54A4-AE66-00B7DC5236F4', 'Baby List', 'Show Appointments Indicator', 'Display', 'Show the appointments indicator', 'Y', 'Y', 'Y', 'Y', 'Y', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('6794050D-79A5-5AA1-AA6F-7A7EA29F9819', 'Milestone Settings', 'Screened by Age (months)', 'Reports', 'Benchmark age for screening', 'Y', 'Y', 'N', 'N', '1', 'INTEGER', 'P', '2026-01-01 00:00:00', 'admin'),
  ('69882EF3-05DD-5D29-8375-E6D1A90D22C8', 'Milestone Settings', 'Loss ID by Age (months)', 'Reports', 'Benchmark age for identifying hearing loss', 'Y', 'Y', 'N', 'N', '3', 'INTEGER', 'P', '2026-01-01 00:00:00', 'admin'),
  ('65908013-5513-51FF-9D6A-D6DE5A68AEBE', 'Milestone Settings', 'Enrolled by Age (months)', 'Reports', 'Benchmark age for enrolment in intervention', 'Y', 'Y', 'N', 'N', '6', 'INTEGER', 'P', '2026-01-01 00:00:00', 'admin'),
  ('1F2E9F91-C3BD-53AF-A7F0-F039724122FF', 'Advanced Settings', 'Enable Insurance Details', 'Data Entry', 'Show insurance details', 'Y', 'Y', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('B4912E63-B6B5-5070-9BA8-91DB613A9AC7', 'Transfers', 'Auto Export PI', 'Transfers', 'Export program information automatically', 'Y', 'Y', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('91756D1D-76CF-59C2-958C-79BDCFD2AFFD', 'Letters', 'Allow Letter Regeneration', 'Letters', 'Allow letters to be generated again', 'Y', 'Y', 'N', 'N', 'N', 'BOOLEAN', 'P', '2026-01-01 00:00:00', 'admin'),
  ('6E39D17C-C248-5C2F-8071-35B5D0D08C3B', 'Baby Demographics', 'Baby BirthHosp Required', 'Baby Demographics', 'Baby BirthHosp Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('7A595241-A235-5504-A3F7-EFC0A901C901', 'Baby Demographics', 'Baby MedicalID Required', 'Baby Demographics', 'Baby MedicalID Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('4134C88E-2423-545D-BF6A-BAFBDFF7B0A1', 'Baby Demographics', 'Baby DOB Required', 'Baby Demographics', 'Baby DOB Required', 'Y', 'Y', 'Y', 'Y', 'Y', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('FA52C63F-0FA8-5C34-99DC-5217B5C3DE43', 'Baby Demographics', 'Baby Lastname Required', 'Baby Demographics', 'Baby Lastname Required', 'Y', 'Y', 'Y', 'Y', 'Y', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('F132FACE-326C-58DC-B537-C5DDABE31993', 'Baby Demographics', 'Baby Firstname Required', 'Baby Demographics', 'Baby Firstname Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('EB919BF1-5BCE-589E-B6CD-740239823A4F', 'Baby Demographics', 'Baby Birthtime Required', 'Baby Demographics', 'Baby Birthtime Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('6B1F5628-1970-5E9D-B3D1-FFBB4A22D95C', 'Baby Demographics', 'Baby Birthweight Required', 'Baby Demographics', 'Baby Birthweight Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('5313A164-9F14-5E28-A303-B9E50F8A50D7', 'Baby Demographics', 'Baby Alternate ID Required', 'Baby Demographics', 'Baby Alternate ID Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('C6BA29A6-C3A2-5B0A-9451-9E27BF83023E', 'Baby Demographics', 'Baby Middlename Required', 'Baby Demographics', 'Baby Middlename Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('F6585071-6BC3-5573-B2A4-EA4F03D9F668', 'Baby Demographics', 'Baby Birth Order Required', 'Baby Demographics', 'Baby Birth Order Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('200FFAD3-8416-5AC0-8351-13B277108268', 'Baby Demographics', 'Baby Nursery Required', 'Baby Demographics', 'Baby Nursery Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('9C8834D2-A6A6-5766-B506-D92ABCF5EBC8', 'Baby Demographics', 'Baby Physician Required', 'Baby Demographics', 'Baby Physician Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('9C628066-235F-53B0-A5F4-DA6460DE769B', 'Baby Demographics', 'Baby Gender Required', 'Baby Demographics', 'Baby Gender Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('C52F48D9-EDA0-5E13-AB11-BC70D7DF6493', 'Baby Demographics', 'Baby Race Required', 'Baby Demographics', 'Baby Race Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('53884C41-1712-5E4B-9BFD-C4DB2EB8865C', 'Baby Demographics', 'Baby Gest Age Required', 'Baby Demographics', 'Baby Gest Age Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('E362DC53-C07B-56ED-8160-D3D06DB36493', 'Baby Demographics', 'Baby ICU Days Required', 'Baby Demographics', 'Baby ICU Days Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('1EDEF896-F049-52D8-BA6B-7356653AEE44', 'Screening Test', 'Screener Name Required', 'Screening Test', 'Screener Name Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('D83524B0-7D8D-508B-9F40-8B0A74DCD246', 'Screening Test', 'Screening Date Required', 'Screening Test', 'Screening Date Required', 'Y', 'Y', 'Y', 'Y', 'Y', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('92C5A894-FCBA-5A09-B729-110962D20A1A', 'Screening Test', 'Screening Time Required', 'Screening Test', 'Screening Time Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('A4DD5131-ED50-5D13-986E-F56C9FC9A6CC', 'Screening Test', 'Screening Type Required', 'Screening Test', 'Screening Type Required', 'Y', 'Y', 'Y', 'Y', 'Y', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('902F6356-9513-5FF6-875D-ECC2B779530B', 'Screening Test', 'Screening Result Required', 'Screening Test', 'Screening Result Required', 'Y', 'Y', 'Y', 'Y', 'Y', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('C9E7DC25-7418-5F2E-BD59-BB9CA2DF2F49', 'Screening Test', 'Screening Facility Required', 'Screening Test', 'Screening Facility Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('423BC05D-3283-5082-A809-4199C4A1852C', 'Baby Contact', 'Contact Lastname Required', 'Baby Contact', 'Contact Lastname Required', 'Y', 'Y', 'Y', 'Y', 'Y', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('57113F3B-82A3-55A5-86B8-6351865C515F', 'Baby Contact', 'Contact Firstname Required', 'Baby Contact', 'Contact Firstname Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('31D180C4-F136-5311-8069-3CCEA77C652B', 'Baby Contact', 'Contact Address Required', 'Baby Contact', 'Contact Address Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('5B43164C-2B59-5F7D-AE69-9F4DE2F20022', 'Baby Contact', 'Contact City Required', 'Baby Contact', 'Contact City Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('94A9E187-6D5C-57C9-823E-0D3E4A7512B4', 'Baby Contact', 'Contact Zip Required', 'Baby Contact', 'Contact Zip Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('F027D3FB-C541-57A8-87DC-1A091D0AD066', 'Baby Contact', 'Contact Phone Required', 'Baby Contact', 'Contact Phone Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('802D0632-A2D8-5A7C-8ABC-44295593758B', 'Baby Contact', 'Contact State Required', 'Baby Contact', 'Contact State Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('33B0ED77-3123-51D4-95FA-55C717AAD20C', 'Baby Contact Organization', 'Contact Organization Required', 'Baby Contact Organization', 'Contact Organization Required', 'Y', 'Y', 'Y', 'Y', 'N', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('9A2FB2FB-DC33-5009-BE7F-3A75CB76DF15', 'Facility Contact Org', 'Facility Contact Org Required', 'Facility Contact Org', 'Facility Contact Org Required', 'Y', 'Y', 'Y', 'Y', 'Y', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin'),
  ('9439EEC8-F046-5E84-A1EB-D680EE53B69B', 'User Person', 'User Lastname Required', 'User Person', 'User Lastname Required', 'Y', 'Y', 'Y', 'Y', 'Y', 'BOOLEAN', 'R', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Setting` (`id`, `parameter_code`, `obj_id`, `obj_type`, `value`, `change_datetime`, `change_user_id`) VALUES
  ('9A7719D7-156D-5EAB-8004-97A87252AD0E', '4415242A-BBBB-4398-9230-045D3CE5A83D', '00000000-0000-0000-0000-000000000000', 'P', 'Y', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Database_History` (`Category`, `Details`, `DB_Version`, `change_datetime`, `change_user_id`) VALUES
  ('Install', 'Database created', 91, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Facility` (`id`, `is_person`, `system_use_type`, `party_name`, `aggregate_site_id`, `alt_id`, `visibility`, `preferred_locator`, `deleted`, `facility_type`, `facility_code`, `entered_on`, `change_datetime`, `change_user_id`) VALUES
  ('115A570F-AA48-547A-B5AE-B920032BB189', 'N', NULL, 'Main Facility', NULL, NULL, 1, NULL, 'N', 'FFF0BBBB-FA1C-4398-9230-045D3CE59601', NULL, '2026-01-01 00:00:00', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Party` (`id`, `is_person`, `system_use_type`, `party_name`, `aggregate_site_id`, `alt_id`, `visibility`, `preferred_locator`, `deleted`, `entered_on`, `change_datetime`, `change_user_id`) VALUES
  ('115A570F-AA48-547A-B5AE-B920032BB189', 'N', NULL, 'Main Facility', NULL, NULL, 1, NULL, 'N', '2026-01-01 00:00:00', '2026-01-01 00:00:00', 'admin'),
  ('B7CC33E8-1D38-53AB-8357-F456BE15A8C6', 'Y', NULL, 'Administrator', NULL, NULL, 1, NULL, 'N', '2026-01-01 00:00:00', '2026-01-01 00:00:00', 'admin'),
  ('F066E1A3-4091-4F04-A595-E4346D0BCF17', 'Y', 'CCCCCCCC-FA1C-4398-9230-045D3CE59642', 'Audiologist', NULL, NULL, 1, NULL, 'N', '2026-01-01 00:00:00', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Protocol_Used_By_Facility` (`facility_id`, `protocol_id`, `change_datetime`, `change_user_id`) VALUES
  ('115A570F-AA48-547A-B5AE-B920032BB189', 'ABABABAB-FA1C-4398-9230-045D31321600', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Letter_Usage` (`letter_id`, `facility_id`, `change_datetime`, `change_user_id`) VALUES
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59800', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59801', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59802', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59803', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59804', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59805', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59806', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59807', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59808', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59809', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5980A', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5980B', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5980C', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5980D', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5980E', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5980F', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59810', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59811', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59812', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59813', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59814', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59815', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59816', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59817', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59818', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59819', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5981A', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5981B', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5981C', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5981D', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5981E', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE5981F', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('CCCCCCCC-FA1C-4398-9230-045D3CE59820', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Person` (`id`, `is_person`, `person_type`, `deceased`, `last_name`, `first_name`, `party_name`, `visibility`, `deleted`, `entered_on`, `change_datetime`, `change_user_id`) VALUES
  ('B7CC33E8-1D38-53AB-8357-F456BE15A8C6', 'Y', NULL, 'N', 'Administrator', 'System', 'Administrator', 1, 'N', '2026-01-01 00:00:00', '2026-01-01 00:00:00', 'admin');

-- The Main Facility's audiologist.
INSERT INTO `Person` (`id`, `is_person`, `system_use_type`, `deceased`, `last_name`, `first_name`, `party_name`, `visibility`, `deleted`, `entered_on`, `change_datetime`, `change_user_id`) VALUES
  ('F066E1A3-4091-4F04-A595-E4346D0BCF17', 'Y', 'CCCCCCCC-FA1C-4398-9230-045D3CE59642', 'N', 'Audiologist', 'Staff', 'Audiologist', 1, 'N', '2026-01-01 00:00:00', '2026-01-01 00:00:00', 'admin');

INSERT INTO `HT_User` (`id`, `username`, `password`, `password_expiration_date`, `days_to_expire`, `active`, `change_datetime`, `change_user_id`, `known_to_site_id`, `password_changed_datetime`) VALUES
  ('B7CC33E8-1D38-53AB-8357-F456BE15A8C6', 'admin', CONCAT('y?', CHAR(20), '??T,u'), NULL, NULL, 'Y', '2026-01-01 00:00:00', 'admin', NULL, '2026-01-01 00:00:00');

INSERT INTO `HT_User_In_User_Group` (`ht_user_id`, `user_group_id`, `change_datetime`, `change_user_id`) VALUES
  ('B7CC33E8-1D38-53AB-8357-F456BE15A8C6', 'F18F29CE-A67B-4871-90E5-92620118DE17', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Contact_Role` (`contact_id`, `for_party_id`, `contact_role_type`, `role_start`, `role_end`, `change_datetime`, `change_user_id`) VALUES
  ('B7CC33E8-1D38-53AB-8357-F456BE15A8C6', '115A570F-AA48-547A-B5AE-B920032BB189', 'CAAABBBB-FA1C-4398-9230-045D3CE59655', '2026-01-01 00:00:00', NULL, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Party_Known_To_Facility` (`party_id`, `facility_id`, `change_datetime`, `change_user_id`) VALUES
  ('B7CC33E8-1D38-53AB-8357-F456BE15A8C6', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin'),
  ('F066E1A3-4091-4F04-A595-E4346D0BCF17', '115A570F-AA48-547A-B5AE-B920032BB189', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Reports_Config` (`ReportID`, `Title`, `Description`, `facility_use`, `central_use`, `list_order`, `date_obsoleted`, `report_category`) VALUES
  (1, 'Inpatient Screening', 'This report lists infants known to the current Facility or Facility Group.', 'Y', 'Y', 1, NULL, 0),
  (2, 'Outpatient Screening', 'This report lists infants known to the current Facility or Facility Group with Outpatient screening results.', 'Y', 'Y', 2, NULL, 0),
  (3, 'Physician', 'This report lists babies by their Primary Care Provider.  The list for each Physician or Physician Group starts on a new page.', 'Y', 'Y', 3, NULL, 0),
  (4, 'Hearing Loss', 'This report may include babies with a Confirmed Loss, Confirmed Normal Hearing or Suspected Loss, depending on your selection criteria options.  Also, this report includes the Milestone and Early Intervention enrollment if it is entered.  Milestone ages are the baby''s age in months for [Screening]/[Identification of Loss]/[Enrollment] respectively.  An exclamation mark (!) is noted for ages that have exceeded the target milestone.', 'Y', 'Y', 4, NULL, 0),
  (5, 'Risk Indicator', 'This report includes infants that are marked as ''Yes'' for any Risk Indicator.', 'Y', 'Y', 5, NULL, 0),
  (6, 'Early Intervention', 'This report lists babies who have Early Intervention entries filtered by either status or service type.  Deceased babies are not included in this report.', 'Y', 'Y', 6, NULL, 0),
  (7, 'Amplification', 'This report lists babies who have Amplification entries and provides calculations for the JCIH 2007 Benchmark for Amplification.  Deceased babies are not included in this report.', 'Y', 'Y', 7, NULL, 0),
  (8, 'Need Outpatient Screening', 'This report includes babies with the following classifications: ''Inpatient Referred'', ''Missed Inpatient Screening'', ''Inconclusive Inpatient Results'', ''Refused Inpatient Screening'', ''Transferred Out before/during Inpatient Screening'', ''Outpatient Inconclusive Results'', ''Need to Locate for Outpatient Screening'', ''Scheduled for Outpatient Screening'', ''No Outpatient Information''.', 'Y', 'Y', 8, NULL, 0),
  (9, 'Babies Needing Diagnostic Evaluation', 'This report includes babies with the following classifications:  ''Evaluation in Process'', ''Confirmed Loss after Evaluation'', ''Risk Monitoring'', ''Outpatient Referred'', or ''No OP - > Evaluation''.  The babies are grouped by facility and the type of Action recommended.  A baby will show up for each Recommendation that is not completed.', 'Y', 'Y', 9, NULL, 0),
  (10, 'Flow Chart', 'The Flow Chart lets screening program coordinators see the ''flow'' of babies through a Two Stage screening protocol.  Two Stage protocols are designed to screen the baby with cheap and efficient technology (OAE) before the baby leaves the hospital (Inpatient, IP).  If the baby is not screened or refers for more screening then the hospital makes appointments to have the mom and baby come back for Outpatient (OP) screening with a more advanced technology. There are three main sections to this report: Inpatient, Outpatient and Hearing Status (Evaluation).  The Total # of infants at the top of the chart indicates how many infants are represented by this hospital.  Facilities can be grouped as Birth Facilities or IP Screening Facilities.  The OP section accounts for all infants who ''Referred'', whose IP results were Inconclusive or who were ''Not Screened'' during IP.  The OP results are divided vertically into two sections representing these general categories.   ''Atypical - > Dx'' represents infants who have an evaluation in process or a confirmed loss (including Risk Monitoring) although they (1) Passed either IP or OP, (2) were not screened at IP or OP.  For the Hearing Status section the Total Rec. for Evaluation includes infants who Referred OP, were marked as No OP -> Dx and babies who were atypically referred for Dx. Note: Hospitals giving Dx Recommendations of ''Monitor Risks'' to Pass infants may see higher than expected numbers in the ''Atypical - > Dx'' classification.', 'Y', 'Y', 10, NULL, 1),
  (11, 'Screener Profile', 'This report shows screening outcome rates broken down by screening Facility, Screener and then the stage of screening.  Audiologists are included as Screeners on this report as well as other screens in HITRACK.  All results are counted unless filtered by technology type.', 'Y', 'Y', 11, NULL, 1),
  (12, 'Milestones', 'This report provides a comprehensive view of Milestone timeliness.  Each Milestone, ''Screening'', ''Hearing Evaluation'' and ''Early Intervention Enrollment'' is broken down into ''Met'', ''Late'', ''Overdue'' and ''Due soon'' categories with counts and percents.  Deceased, Refused and Transferred infants are excluded from the Milestone counts.', 'Y', 'Y', 12, NULL, 1),
  (13, 'Technology Summary', 'This report shows summary information for OAE and A-ABR screening.  Each count represents a -head- screening outcome at a given stage of screening.  For example, if the Most Conclusive Ear results are both OAE then the baby is counted in the OAE column.  If the Most Conclusive Ear results are both A-ABR then the baby is counted in the A-ABR column.  Babies who have a Most Conclusive Ear result with one technology and a different technology on the other ear are counted under Mixed.  The first Totals column shows the number of infants for the facility for Inpatient and Outpatient with the number of infants not screened at each stage is listed in curly braces.  Another noteworthy count on this report is the {Non-Pass OAE} count under the A-ABR column.  This number shows the number of babies with A-ABR Most Conclusive Results that also did not pass screening with OAE.', 'Y', 'Y', 13, NULL, 1),
  (14, 'Hospital Summary', 'This report lets screening program coordinators see the ''flow'' of kids through a Two Stage screening protocol and functions in a similar manner to the Flow Chart.  On this report each row of numbers and percentages represents a facility grouped as either a Birthing or Screening location followed by an ''All Facilities'' total at the end of the report.  ', 'Y', 'Y', 14, NULL, 1),
  (15, 'Quarterly Report', 'This report lists screening and evaluation statistics by quarter for hospitals.', 'Y', 'Y', 15, NULL, 1),
  (16, 'CDC Report Data', 'If you need more information about setting criteria for the CDC report, please check the HI*TRACK 4 manual, or contact the HI*TRACK Help Desk.', 'Y', 'Y', 16, NULL, 2),
  (17, 'Duplicate Medical IDs', 'This report includes infants with duplicate Medical ID numbers in the system.', 'Y', 'Y', 17, NULL, 2),
  (18, 'Probable Duplicates', 'This report includes infants who share the same last name and date of birth.  Birth order is included to help you distinguish records for twins and multiple births.', 'Y', 'Y', 18, NULL, 2),
  (19, 'Custom Duplicates', 'This report allows users to build a duplicate list based on a variety of field combinations.', 'Y', 'Y', 19, NULL, 2),
  (20, 'Lab Testing', 'This report lists babies who have lab testing results recorded and provides lab related notice history.', 'Y', 'Y', 20, NULL, 0);


-- Equipment types (merge source types) and one merge source of Main Facility. Type 80 (the one
-- the merge source screens preselect) is the screening equipment whose XML file (screening.xml)
-- the importer reads with data model 30 of HT4Merge at the screening equipment merge level (20);
-- its import alias s.xml names the copy the merge imports, which the merge page takes for an
-- equipment file (an ".xml" name longer than that is a transfer file there).
-- Type 81 is a transfer file exported from another HiTrack_4 database: file name "XML" marks an
-- XML file of any name, merged at the HT4 upstream transfer level (50), with no data model.
-- A merge source's file is its File_Location followed by its type's file_name.
INSERT INTO `Equipment_Type` (`ID`, `Data_Model_Used`, `Equip_Type_Name`, `list_order`, `date_obsoleted`, `Visability`, `Executable_Path`, `Exe_Handle`, `file_name`, `version`, `import_alias`, `uses_merge_level`, `change_datetime`, `change_user_id`) VALUES
  (80, 30, 'Screening Equipment XML', 1, NULL, 1, NULL, NULL, 'screening.xml', '1', 's.xml', 20, '2026-01-01 00:00:00', 'admin'),
  (81, NULL, 'XML Transfer File', 2, NULL, 1, NULL, NULL, 'XML', '1', NULL, 50, '2026-01-01 00:00:00', 'admin');

INSERT INTO `Equipment` (`ID`, `Equipment_Type`, `EquipmentName`, `SerialNumber`, `ModelName`, `execution_parameters`, `File_Location`, `change_datetime`, `change_user_id`) VALUES
  (1, 80, 'Screening Equipment', '', '', '', '/tmp/HiTrack4/Screening/', '2026-01-01 00:00:00', 'admin');

INSERT INTO `Equipment_Used_At_Facility` (`equip_id`, `facility_id`, `protocol_at_facility`, `change_datetime`, `change_user_id`) VALUES
  (1, '115A570F-AA48-547A-B5AE-B920032BB189', NULL, '2026-01-01 00:00:00', 'admin');
