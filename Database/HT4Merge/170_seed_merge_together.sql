-- The merge view of the system persons (physicians, audiologists, screeners...; Merger.MergeViews
-- System_Person 38), which 003 MedicalPersons.ReplaceItem/DeleteItem and SystemItemIsBeingUsed
-- read for the key (id) and table (Person: the system persons are the persons with a system use
-- type) of a system person being replaced. The merge takes them from the Person staging rows with
-- a system use type (its commands: 110_seed_merge_views_record.sql), before the contacts.
INSERT IGNORE INTO Merge_View (ID, view_name, min_threshold, high_conf_threshold, view_sequence, is_end_view, primary_keys, MVDeps, mergedb_select_filter, base_table, alias_for) VALUES
  (38, 'System_Person', 50, 100, 3, 'N', 'id', 0, ' where person.batch_id = @batch_id', NULL, 'Person');
