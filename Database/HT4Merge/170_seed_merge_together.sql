-- The merge view of the system persons (physicians, audiologists, screeners...; Merger.MergeViews
-- System_Person 38), which 003 MedicalPersons.ReplaceItem/DeleteItem and SystemItemIsBeingUsed
-- read for the key (id) and table (System_Person: this database's staging table, and HiTrack_4's
-- view of the system persons in Person, see HiTrack_4/170_procs_merge_together.sql) of a system
-- person being replaced. No SQL commands: the merge itself does not start from it (MVDeps 1).
INSERT IGNORE INTO Merge_View (ID, view_name, min_threshold, high_conf_threshold, view_sequence, is_end_view, primary_keys, MVDeps, mergedb_select_filter, base_table, alias_for) VALUES
  (38, 'System_Person', 50, 100, 6, 'Y', 'id', 1, ' where system_person.batch_id = @batch_id', NULL, NULL);
