/*
 * Snapshots the values of a Windows Forms control tree into nested Hashtables, then later walks
 * the same tree and reports whether any value differs from that snapshot. Each entry is keyed by
 * the control's Name joined to its parent's Name. Containers and unlisted types become nested
 * tables, while editable leaves become strings, boxed booleans or storage elements for grids and
 * bound lists. Controls registered through StoreControlAsComplete before StoreState are captured
 * together with their bound data. The per-type ignore flags and MakeExceptionForControl build a
 * skip list that both walks honour. HasAnythingChanged returns false until StoreState has run.
 */
using System;

namespace HiTrack_4_Win_PL.Common
{
    public class StateManager
    {
        /// <summary>
        /// Snapshot built by StoreState, null until the first call. Keys are control Name plus
        /// parent Name. Values are a string, a boxed bool, a storage element, or a nested Hashtable
        /// for a container.
        /// </summary>
        private System.Collections.Hashtable stored_contents = null;
        /// <summary>
        /// Identities that both walks skip. The table is created on the first
        /// MakeExceptionForControl and never cleared, so entries outlive a new StoreState.
        /// </summary>
        private System.Collections.Hashtable ignore_these = null;
        /// <summary>
        /// Identities registered by StoreControlAsComplete. Both walks read it to pick COMPLETE
        /// storage, which also keeps the bound data table of lists and grids.
        /// </summary>
        private System.Collections.Hashtable store_complete = null;
        /// <summary>
        /// Per-type flags, read only during the snapshot walk. A WinForms control skipped by a flag
        /// is put on ignore_these, so the comparison skips it by identity too.
        /// </summary>
        private IgnoreControlTypeRequest ignore_control_types;
        /// <summary>
        /// BASIC keeps only what is shown or selected; COMPLETE also keeps the bound data.
        /// </summary>
        public enum STORAGE_TYPE { BASIC = 1, COMPLETE = 2 };
        /// <summary>
        /// Leaves stored_contents null, so HasAnythingChanged reports no change until StoreState
        /// runs. The ignore flags come from a default-constructed request.
        /// </summary>
        public StateManager()
        {
            this.stored_contents = null;
            ignore_control_types = new IgnoreControlTypeRequest();
            store_complete = new System.Collections.Hashtable();
        }
        /// <summary>
        /// Same as the default constructor, but uses the caller's ignore flags.
        /// </summary>
        public StateManager(IgnoreControlTypeRequest ignore_request)
        {
            stored_contents = null;
            ignore_control_types = ignore_request;
            store_complete = new System.Collections.Hashtable();
        }
        /// <summary>
        /// Registers every leaf under control for COMPLETE storage, recursing through Panel,
        /// GroupBox, UserControl, TabControl and TabPage. Labels and Buttons are left out, as
        /// neither walk stores them. The is tests also match subclasses, such as custom user
        /// controls, while the walks match exact type names. Call this before StoreState so the
        /// snapshot and the comparison choose the same mode.
        /// </summary>
        public void StoreControlAsComplete(System.Windows.Forms.Control control)
        {
            if (control is System.Windows.Forms.Label || control is System.Windows.Forms.Button)
            {
                return;
            }
            else if (control is System.Windows.Forms.Panel || control is System.Windows.Forms.GroupBox
                || control is System.Windows.Forms.UserControl || control is System.Windows.Forms.TabControl
                || control is System.Windows.Forms.TabPage)
            {
                foreach (System.Windows.Forms.Control current_control in control.Controls)
                {
                    this.StoreControlAsComplete(current_control);
                }
            }
            else
            {
                ProcessBasicControl(control);
            }
        }
        /// <summary>
        /// Adds one leaf identity, so a TextBox txtZip inside pnlAddress becomes txtZippnlAddress.
        /// Registering the same identity a second time throws, so each control can be registered
        /// only once per manager.
        /// </summary>
        private void ProcessBasicControl(System.Windows.Forms.Control control)
        {
            string control_identifier = control.Name + (control.Parent != null ? control.Parent.Name : "");
            if (store_complete.ContainsKey(control_identifier))
            {
                throw new Exception(control_identifier + "is already present.");
            }
            store_complete.Add(control_identifier, control_identifier);
        }
        /// <summary>
        /// Discards any earlier snapshot and builds a new one from the children of
        /// to_store_details. The root itself gets no entry, so pass the same root to
        /// HasAnythingChanged so that the keys line up.
        /// </summary>
        public void StoreState(System.Windows.Forms.Control to_store_details)
        {
            this.stored_contents = new System.Collections.Hashtable();
            StoreControlStructure(to_store_details, ref stored_contents);

        }
        /// <summary>
        /// Returns the snapshot table itself. StoreState replaces it with a new table rather than
        /// clearing it.
        /// </summary>
        public System.Collections.Hashtable StoredState
        {
            get { return this.stored_contents; }
        }
        /// <summary>
        /// Recursive walk that adds one entry to store_state for each stored child of
        /// current_control. The value is chosen by exact runtime type name, so a subclass of a
        /// listed type goes to the default container branch. A second child with the same identity
        /// in one table makes Hashtable.Add throw.
        /// </summary>
        private void StoreControlStructure(System.Windows.Forms.Control current_control, ref System.Collections.Hashtable store_state)
        {
            string value = string.Empty;
            System.Collections.Hashtable container_state = null;
            StateManager.STORAGE_TYPE storage_mode;
            foreach (System.Windows.Forms.Control sub_control in current_control.Controls)
            {
                string identity = sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : "");
                // This check comes before the type switch. A control skipped by an earlier
                // StoreState is then not passed to MakeExceptionForControl again, where the
                // duplicate key would throw.
                if (ignore_these != null && ignore_these.Contains(identity))
                {
                    continue;
                }
                // The mode is fixed by the registrations at snapshot time. The comparison
                // recomputes it, so registrations must not change between StoreState and
                // HasAnythingChanged.
                if (store_complete != null && store_complete.ContainsKey(identity))
                {
                    storage_mode = StateManager.STORAGE_TYPE.COMPLETE;
                }

                else
                {
                    storage_mode = StateManager.STORAGE_TYPE.BASIC;
                }
                // Type.ToString gives Outer+Inner for a nested type, which is why the
                // SettingsEntry case is written with a plus.
                switch (sub_control.GetType().ToString())
                {
                    // Labels get no entry; break only leaves the switch, and nothing follows it in
                    // the loop.
                    case "System.Windows.Forms.Label":
                        break;
                    // Buttons also get no entry; continue goes straight to the next sibling.
                    case "System.Windows.Forms.Button":
                    case "HiTrack_4_Win_PL.Controls.PulsingButtonCtl":
                        continue;
                    case "System.Windows.Forms.TextBox":
                    case "System.Windows.Forms.RichTextBox":
                        // With the flag set, the box goes on the skip list instead of being
                        // stored, and the comparison then skips it by identity.
                        if (ignore_control_types.IgnoreTextBoxes)
                        {
                            MakeExceptionForControl(sub_control.Name, sub_control.Parent != null ? sub_control.Parent.Name : "");
                            continue;
                        }
                        if (sub_control is System.Windows.Forms.TextBox)
                            value = CommonFunctions.Strip(((System.Windows.Forms.TextBox)sub_control).Text);
                        // A RichTextBox stores its Rtf, so a change in formatting alone counts as
                        // a change.
                        if (sub_control is System.Windows.Forms.RichTextBox)
                            value = CommonFunctions.Strip(((System.Windows.Forms.RichTextBox)sub_control).Rtf);
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), value);
                        break;
                    case "System.Windows.Forms.RadioButton":
                        if (ignore_control_types.IgnoreRadioButtons)
                        {
                            MakeExceptionForControl(sub_control.Name, sub_control.Parent != null ? sub_control.Parent.Name : "");
                            continue;
                        }
                        // Stored as Boolean.ToString, "True" or "False", which is the same text
                        // the comparison builds.
                        value = ((System.Windows.Forms.RadioButton)sub_control).Checked.ToString();
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), value);
                        break;
                    case "System.Windows.Forms.CheckBox":
                        if (ignore_control_types.IgnoreCheckboxes)
                        {
                            MakeExceptionForControl(sub_control.Name, sub_control.Parent != null ? sub_control.Parent.Name : "");
                            continue;
                        }
                        value = ((System.Windows.Forms.CheckBox)sub_control).Checked.ToString();
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), value);
                        break;
                    case "HiTrack_4_Win_PL.Controls.HTCalendar":
                        // The date is kept in its DateTime.ToString form, so the time part is
                        // compared as well.
                        value = ((HiTrack_4_Win_PL.Controls.HTCalendar)sub_control).Date.ToString();
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), value);
                        break;
                    case "HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox":
                        // COMPLETE keeps the whole bound table in a storage element. BASIC keeps
                        // only the checked entries as pipe-terminated text.
                        if (storage_mode == StateManager.STORAGE_TYPE.COMPLETE)
                        {
                            HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox sub_gc1 = ((HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox)sub_control);
                            System.Data.DataTable values1;
                            values1 = Converter.GetDataTableFromDataSource(sub_gc1.DataSource);
                            DBCheckedListBoxStorageElement list_element = new DBCheckedListBoxStorageElement(values1);
                            store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), list_element);
                        }
                        else
                        {
                            HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox sub_gc = ((HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox)sub_control);
                            // A throwaway CheckedListBox is filled from Values with the same check
                            // states. GetStringRepresentationOfCheckListBox then builds the
                            // "v1|v2|" text from those values rather than from the bound items.
                            System.Windows.Forms.CheckedListBox temp = new System.Windows.Forms.CheckedListBox();
                            for (int i = 0; i < sub_gc.Items.Count; i++)
                                temp.Items.Add(sub_gc.Values[i]);
                            for (int i = 0; i < temp.Items.Count; i++)
                                temp.SetItemChecked(i, sub_gc.GetItemChecked(i));
                            value = GetStringRepresentationOfCheckListBox(temp);
                            store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), value);
                        }
                        break;
                    case "HiTrack_4_Win_PL.Controls.GroupBuilder":
                        HiTrack_4_Win_PL.Controls.GroupBuilder sub_gb = ((HiTrack_4_Win_PL.Controls.GroupBuilder)sub_control);
                        // The two sides are joined with a plus, so in-group text A and
                        // not-in-group text B give "A+B".
                        value = sub_gb.StringRepresentationOfInGroup + "+" + sub_gb.StringRepresentationOfNotInGroup;
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), value);
                        break;
                    case "HiTrack_4_Win_PL.Controls.CollapsablePanel":
                        HiTrack_4_Win_PL.Controls.CollapsablePanel sub_hcp = ((HiTrack_4_Win_PL.Controls.CollapsablePanel)sub_control);
                        // Stored as a boxed bool rather than text. The comparison calls ToString
                        // on it, so both sides become "True" or "False".
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), sub_hcp.IsCollapsed);
                        break;
                    case "System.Windows.Forms.CheckedListBox":
                        // Only checked items are kept. A CheckedListBox holding DataRowView items
                        // throws inside the helper.
                        value = GetStringRepresentationOfCheckListBox((System.Windows.Forms.CheckedListBox)sub_control);
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), value);
                        break;
                    case "System.Windows.Forms.ListBox":
                        // Only the selected entries are kept, each followed by a pipe.
                        value = GetStringRepresentationOfListBox((System.Windows.Forms.ListBox)sub_control);
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), value);
                        break;
                    case "System.Windows.Forms.ComboBox":
                    case "HiTrack_4_Win_PL.Controls.LockableDDL":
                        // One flag covers both ComboBox and LockableDDL.
                        if (ignore_control_types.IgnoreDropDowns)
                        {
                            MakeExceptionForControl(sub_control.Name, sub_control.Parent != null ? sub_control.Parent.Name : "");
                            continue;
                        }
                        if (sub_control is System.Windows.Forms.ComboBox)
                        {
                            System.Windows.Forms.ComboBox sub_l = (System.Windows.Forms.ComboBox)sub_control;
                            value = string.Empty;
                            // A bound combo keeps SelectedValue as text, which is empty when
                            // nothing is selected. An unbound combo keeps SelectedIndex, so no
                            // selection is stored as "-1".
                            if (sub_l.DataSource != null)
                            {
                                if (sub_l.SelectedValue != null)
                                    value = Convert.ToString(sub_l.SelectedValue);
                            }
                            else
                                value = sub_l.SelectedIndex.ToString();
                            store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), value);
                        }
                        else
                        {
                            // A LockableDDL with no selection gets no entry, which the comparison
                            // reads as no selection.
                            Object temp = ((HiTrack_4_Win_PL.Controls.LockableDDL)sub_control).SelectedValue;
                            if (temp != null)
                            {
                                value = temp.ToString();
                                store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), value);
                            }
                        }
                        break;
                    // An entry whose Value is null gets no stored value, and the comparison then
                    // skips it.
                    case "HiTrack_4_Win_PL.Controls.Settings.SettingsList+SettingsEntry":
                        Object hold = ((HiTrack_4_Win_PL.Controls.Settings.SettingsList.SettingsEntry)sub_control).Value;
                        if (hold != null)
                        {
                            value = hold.ToString();
                            store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), value);
                        }
                        break;
                    case "System.Windows.Forms.DateTimePicker":
                        // Only the short date is kept, so a change to the time of day alone is not
                        // detected.
                        value = ((System.Windows.Forms.DateTimePicker)sub_control).Value.ToShortDateString();
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), value);
                        break;
                    case "System.Windows.Forms.NumericUpDown":
                        value = ((System.Windows.Forms.NumericUpDown)sub_control).Value.ToString();
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), value);
                        break;
                    // A TabControl is recursed like a container unless IgnoreTabControl is set. In
                    // that case it and everything under it are left out.
                    case "System.Windows.Forms.TabControl":
                        if (this.ignore_control_types.IgnoreTabControl)
                        {
                            MakeExceptionForControl(sub_control.Name, sub_control.Parent != null ? sub_control.Parent.Name : "");
                            continue;
                        }
                        // Each container gets its own table, so child keys need to be unique only
                        // within their parent.
                        container_state = new System.Collections.Hashtable();
                        StoreControlStructure(sub_control, ref container_state);
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), container_state);
                        break;
                    case "System.Windows.Forms.DataGrid":
                    case "HiTrack_4_Win_PL.Common.ScrollableDataGrid":
                        // Both grid types share IgnoreDataGrid, and both are handled through the
                        // DataGrid cast below.
                        if (this.ignore_control_types.IgnoreDataGrid)
                        {
                            MakeExceptionForControl(sub_control.Name, sub_control.Parent != null ? sub_control.Parent.Name : "");
                            continue;
                        }
                        System.Windows.Forms.DataGrid hold_grid = (System.Windows.Forms.DataGrid)sub_control;
                        // The view is read for its Sort string, which is kept in both modes.
                        System.Data.DataView view = CommonFunctions.GetDataViewForGrid(ref hold_grid);
                        System.Data.DataTable source_table = null;
                        if (storage_mode == StateManager.STORAGE_TYPE.COMPLETE)
                        {
                            source_table = Converter.GetDataTableFromDataSource(hold_grid.DataSource);
                            // A source table with no columns is stored as null, the same as in
                            // BASIC mode.
                            if (source_table.Columns.Count == 0)
                                source_table = null;
                        }
                        DataGridStorageElement element;
                        // With no table style, the element holds only the sort, plus data in
                        // COMPLETE mode; otherwise it also gets the first table style.
                        if (hold_grid.TableStyles.Count == 0)
                            element = new DataGridStorageElement(source_table, view.Sort);
                        else
                            element = new DataGridStorageElement(source_table, hold_grid.TableStyles[0], view.Sort);
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), element);
                        break;
                    case "System.Windows.Forms.DataGridView":
                        if (this.ignore_control_types.IgnoreDataGrid)
                        {
                            MakeExceptionForControl(sub_control.Name, sub_control.Parent != null ? sub_control.Parent.Name : "");
                            continue;
                        }
                        System.Windows.Forms.DataGridView hold_grid_view = (System.Windows.Forms.DataGridView)sub_control;
                        System.Data.DataTable source_table1 = null;
                        if (storage_mode == StateManager.STORAGE_TYPE.COMPLETE)
                        {
                            source_table1 = Converter.GetDataTableFromDataSource(hold_grid_view.DataSource);
                            if (source_table1.Columns.Count == 0)
                                source_table1 = null;
                        }
                        // The element is built from the grid view itself, plus its source table in
                        // COMPLETE mode.
                        DataGridStorageElement element1 = new DataGridStorageElement(source_table1, hold_grid_view);
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), element1);
                        break;
                    case "System.Windows.Forms.Integration.ElementHost":
                        System.Windows.Forms.Integration.ElementHost sub_coptr = (System.Windows.Forms.Integration.ElementHost)sub_control;
                        // An empty ElementHost is skipped, and the scan moves on to its siblings.
                        if(sub_coptr.Child == null)
                            continue;
                        switch(sub_coptr.Child.GetType().ToString())
                        {
                            case "Xceed.Wpf.DataGrid.DataGridControl":
                                // Unlike the WinForms grids, a skipped WPF grid is not put on the
                                // skip list. It just gets no entry, and the comparison skips
                                // anything without one.
                                if(this.ignore_control_types.IgnoreDataGrid)
                                    continue;
                                Xceed.Wpf.DataGrid.DataGridControl grid = (Xceed.Wpf.DataGrid.DataGridControl)sub_coptr.Child;
                                // The grid is stored as the string returned by
                                // GetXMLSettingsForXceedWPFDataGrid and is compared as text later.
                                store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), HiTrack_4_Win_PL.Common.SettingDisplayer.GetXMLSettingsForXceedWPFDataGrid(ref grid));
                                break;
                            // Hosts with any other WPF child get no entry.
                            default:
                                break;
                        }
                        break;
                    case "System.Windows.Forms.Panel":
                    case "System.Windows.Forms.GroupBox":
                    case "System.Windows.Forms.UserControl":
                    case "System.Windows.Forms.TabPage":
                    // Any type not named above, including custom controls and subclasses of listed
                    // types, is treated as a container and recursed. A leaf with no children is
                    // stored as an empty table.
                    default:
                        container_state = new System.Collections.Hashtable();
                        StoreControlStructure(sub_control, ref container_state);
                        store_state.Add(sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : ""), container_state);
                        break;
                }
            }
        }
        /// <summary>
        /// Returns false when no snapshot exists, so a form that never called StoreState reads as
        /// unchanged. Otherwise it compares the live children of to_compare_details with the
        /// snapshot.
        /// </summary>
        public bool HasAnythingChanged(System.Windows.Forms.Control to_compare_details)
        {
            if (this.IsPreviousStateAbsent())
            {
                return false;
            }
            return this.HasControlChanged(stored_contents, to_compare_details);
        }
        private bool IsPreviousStateAbsent()
        {
            return (stored_contents == null);
        }
        /// <summary>
        /// Walks the live tree against the stored one and stops at the first difference. Controls
        /// with no stored entry, such as ones added since the snapshot or ones ignored, are never
        /// reported as changed; a LockableDDL without one is compared as having had no selection.
        /// </summary>
        private bool HasControlChanged(System.Collections.Hashtable stored_state, System.Windows.Forms.Control current_control)
        {
            // Set by the first control that differs and checked at the top of each iteration to
            // stop the loop. A true result from a nested container ends each enclosing loop the
            // same way.
            bool has_changed = false;
            string temp1;
            string temp2;
            StateManager.STORAGE_TYPE storage_mode;
            foreach (System.Windows.Forms.Control sub_control in current_control.Controls)
            {
                if (has_changed)
                    break;
                string control_identity = sub_control.Name + (sub_control.Parent != null ? sub_control.Parent.Name : "");
                // This tests stored_state[...] for null, which also covers both missing keys and
                // stored null values. A LockableDDL goes on, as no entry means no selection.
                if (sub_control == null || (stored_state[control_identity] == null && !(sub_control is HiTrack_4_Win_PL.Controls.LockableDDL)))
                    continue;
                // Also keeps out controls put on the skip list after the snapshot was taken.
                if (ignore_these != null && ignore_these.Contains(control_identity))
                {
                    continue;
                }
                // The mode is recomputed from the current registrations and has to match the mode
                // used when the snapshot was taken.
                if (store_complete != null && store_complete.ContainsKey(control_identity))
                {
                    storage_mode = StateManager.STORAGE_TYPE.COMPLETE;
                }
                else
                {
                    storage_mode = StateManager.STORAGE_TYPE.BASIC;
                }
                // Each case builds the live value the same way StoreControlStructure did. It then
                // compares it as text, or through the storage element's own equality check.
                switch (sub_control.GetType().ToString())
                {
                    case "System.Windows.Forms.Label":
                        break;
                    case "System.Windows.Forms.Button":
                    case "HiTrack_4_Win_PL.Controls.PulsingButtonCtl":
                        continue;
                    case "System.Windows.Forms.TextBox":
                        // Stripped live text is compared with the stored stripped text, so any
                        // difference that Strip removes does not count as a change.
                        temp1 = stored_state[control_identity].ToString();
                        temp2 = CommonFunctions.Strip(sub_control.Text);
                        has_changed = !(temp1 == temp2);
                        break;
                    case "System.Windows.Forms.RichTextBox":
                        temp1 = stored_state[control_identity].ToString();
                        temp2 = CommonFunctions.Strip(((System.Windows.Forms.RichTextBox)sub_control).Rtf);
                        has_changed = !(temp1 == temp2);
                        break;
                    case "System.Windows.Forms.RadioButton":
                        temp1 = stored_state[control_identity].ToString();
                        temp2 = ((System.Windows.Forms.RadioButton)sub_control).Checked.ToString();
                        has_changed = !(temp1 == temp2);
                        break;
                    case "System.Windows.Forms.CheckBox":
                        temp1 = stored_state[control_identity].ToString();
                        temp2 = ((System.Windows.Forms.CheckBox)sub_control).Checked.ToString();
                        has_changed = !(temp1 == temp2);
                        break;
                    case "HiTrack_4_Win_PL.Controls.HTCalendar":
                        temp1 = stored_state[control_identity].ToString();
                        temp2 = ((HiTrack_4_Win_PL.Controls.HTCalendar)sub_control).Date.ToString();
                        has_changed = !(temp1 == temp2);
                        break;
                    case "HiTrack_4_Win_PL.Controls.CollapsablePanel":
                        temp1 = stored_state[control_identity].ToString();
                        // The stored boxed bool's ToString matches this "True"/"False" text.
                        temp2 = ((HiTrack_4_Win_PL.Controls.CollapsablePanel)sub_control).IsCollapsed.ToString();
                        has_changed = !(temp1 == temp2);
                        break;
                    case "HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox":
                        HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox hold_temp = (HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox)sub_control;
                        // COMPLETE builds an element from the live bound table and uses IsEqual.
                        // BASIC rebuilds the checked-values text exactly as the snapshot did.
                        if (storage_mode == StateManager.STORAGE_TYPE.COMPLETE)
                        {
                            DBCheckedListBoxStorageElement current_element = new DBCheckedListBoxStorageElement(Converter.GetDataTableFromDataSource(hold_temp.DataSource));
                            DBCheckedListBoxStorageElement stored_element = (DBCheckedListBoxStorageElement)stored_state[control_identity];
                            has_changed = !current_element.IsEqual(stored_element);
                        }
                        else
                        {
                            HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox temp_clb = (HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox)sub_control;
                            System.Windows.Forms.CheckedListBox temp = new System.Windows.Forms.CheckedListBox();
                            for (int i = 0; i < temp_clb.Items.Count; i++)
                                temp.Items.Add(temp_clb.Values[i]);
                            for (int i = 0; i < temp.Items.Count; i++)
                                temp.SetItemChecked(i, temp_clb.GetItemChecked(i));
                            temp1 = stored_state[control_identity].ToString();
                            temp2 = GetStringRepresentationOfCheckListBox(temp);
                            has_changed = !(temp1 == temp2);
                        }
                        break;
                    case "HiTrack_4_Win_PL.Controls.GroupBuilder":
                        HiTrack_4_Win_PL.Controls.GroupBuilder hold = (HiTrack_4_Win_PL.Controls.GroupBuilder)sub_control;
                        temp1 = stored_state[control_identity].ToString();
                        temp2 = hold.StringRepresentationOfInGroup + "+" + hold.StringRepresentationOfNotInGroup;
                        has_changed = !(temp1 == temp2);
                        break;

                    case "System.Windows.Forms.CheckedListBox":
                        temp1 = stored_state[control_identity].ToString();
                        temp2 = GetStringRepresentationOfCheckListBox((System.Windows.Forms.CheckedListBox)sub_control);
                        has_changed = !(temp1 == temp2);
                        break;
                    case "System.Windows.Forms.ListBox":
                        temp1 = stored_state[control_identity].ToString();
                        temp2 = GetStringRepresentationOfListBox((System.Windows.Forms.ListBox)sub_control);
                        has_changed = !(temp1 == temp2);
                        break;
                    case "System.Windows.Forms.ComboBox":
                    case "HiTrack_4_Win_PL.Controls.LockableDDL":
                        // Convert.ToString turns a missing entry into an empty string, which is
                        // how a LockableDDL with no selection was recorded. The other cases call
                        // ToString and rely on the entry existing.
                        temp1 = Convert.ToString(stored_state[control_identity]);
                        temp2 = string.Empty;
                        if (sub_control is System.Windows.Forms.ComboBox)
                        {
                            System.Windows.Forms.ComboBox sub_co = (System.Windows.Forms.ComboBox)sub_control;
                            if (sub_co.DataSource != null)
                            {
                                if (((System.Windows.Forms.ComboBox)sub_control).SelectedValue != null)
                                    temp2 = ((System.Windows.Forms.ComboBox)sub_control).SelectedValue.ToString();
                            }
                            else
                                temp2 = ((System.Windows.Forms.ComboBox)sub_control).SelectedIndex.ToString();
                        }
                        else
                        {
                            // No selection compares as an empty string, as a missing entry does.
                            temp2 = ((HiTrack_4_Win_PL.Controls.LockableDDL)sub_control).SelectedValue == null ? string.Empty : ((HiTrack_4_Win_PL.Controls.LockableDDL)sub_control).SelectedValue.ToString();
                        }
                        has_changed = !(temp1 == temp2);
                        break;
                    case "System.Windows.Forms.DateTimePicker":
                        temp1 = stored_state[control_identity].ToString();
                        temp2 = ((System.Windows.Forms.DateTimePicker)sub_control).Value.ToShortDateString();
                        has_changed = !(temp1 == temp2);
                        break;
                    case "System.Windows.Forms.NumericUpDown":
                        temp1 = stored_state[control_identity].ToString();
                        temp2 = ((System.Windows.Forms.NumericUpDown)sub_control).Value.ToString();
                        has_changed = !(temp1 == temp2);
                        break;
                    case "System.Windows.Forms.TabControl":
                    case "System.Windows.Forms.Panel":
                    case "System.Windows.Forms.GroupBox":
                    case "System.Windows.Forms.UserControl":
                    case "System.Windows.Forms.TabPage":
                    // Unlisted types, like containers, are compared by recursing into the nested
                    // table stored for them. In C# the position of the default label among the
                    // cases does not matter.
                    default:
                        // Anything stored as a container must have a Hashtable here.
                        System.Collections.Hashtable stored_state1 = (System.Collections.Hashtable)stored_state[control_identity];
                        has_changed = this.HasControlChanged(stored_state1, sub_control);
                        break;
                    case "HiTrack_4_Win_PL.Controls.Settings.SettingsList+SettingsEntry":
                        temp1 = stored_state[control_identity].ToString();
                        // Value is assigned directly to a string here, so it is compared without
                        // conversion.
                        temp2 = ((HiTrack_4_Win_PL.Controls.Settings.SettingsList.SettingsEntry)sub_control).Value;
                        has_changed = !(temp1 == temp2);
                        break;
                    case "System.Windows.Forms.DataGrid":
                    case "HiTrack_4_Win_PL.Common.ScrollableDataGrid":
                        System.Windows.Forms.DataGrid hold_grid = (System.Windows.Forms.DataGrid)sub_control;
                        // A grid with no table style is never reported as changed, even if its
                        // data or sort differ.
                        if (hold_grid.TableStyles.Count == 0)
                        {
                            continue;
                        }
                        System.Windows.Forms.DataGridTableStyle style = hold_grid.TableStyles[0];
                        DataGridStorageElement element2 = (DataGridStorageElement)stored_state[control_identity];
                        DataGridStorageElement element1;
                        // Registered grids are compared with IsEqualComplete against an element
                        // that carries the live source table. Other grids are compared with
                        // IsEqualBasic against an element built without data.
                        if (store_complete.ContainsKey(control_identity))
                        {
                            System.Data.DataTable source_table = Converter.GetDataTableFromDataSource(hold_grid.DataSource);
                            element1 = new DataGridStorageElement(source_table, style, CommonFunctions.GetDataViewForGrid(ref hold_grid).Sort);
                            has_changed = !element1.IsEqualComplete(element2);
                        }
                        else
                        {
                            element1 = new DataGridStorageElement(null, style, CommonFunctions.GetDataViewForGrid(ref hold_grid).Sort);
                            has_changed = !element1.IsEqualBasic(element2);
                        }
                        break;
                    case "System.Windows.Forms.DataGridView":
                        System.Windows.Forms.DataGridView hold_grid_v = (System.Windows.Forms.DataGridView)sub_control;
                        DataGridStorageElement element3 = (DataGridStorageElement)stored_state[control_identity];
                        // When registered, the live element is built from the source table and the
                        // sort of the grid view's DataView. Otherwise it is built from the grid
                        // view itself, as the snapshot was.
                        if (store_complete.ContainsKey(control_identity))
                        {
                            System.Data.DataTable source_table = Converter.GetDataTableFromDataSource(hold_grid_v.DataSource);
                            element1 = new DataGridStorageElement(source_table, CommonFunctions.GetDataViewForGridView(ref hold_grid_v).Sort);
                            has_changed = !element1.IsEqualComplete(element3);
                        }
                        else
                        {
                            element1 = new DataGridStorageElement(null, hold_grid_v);
                            has_changed = !element1.IsEqualBasic(element3);
                        }
                        break;
                    case "System.Windows.Forms.Integration.ElementHost":
                        System.Windows.Forms.Integration.ElementHost sub_coptr = (System.Windows.Forms.Integration.ElementHost)sub_control;

                        // Only an Xceed grid child is compared; its stored settings text must
                        // match the text generated now.
                        switch(sub_coptr.Child.GetType().ToString())
                        {
                            case "Xceed.Wpf.DataGrid.DataGridControl":
                                Xceed.Wpf.DataGrid.DataGridControl grid = (Xceed.Wpf.DataGrid.DataGridControl)sub_coptr.Child;
                                temp1 = stored_state[control_identity].ToString();
                                temp2 = HiTrack_4_Win_PL.Common.SettingDisplayer.GetXMLSettingsForXceedWPFDataGrid(ref grid);
                                has_changed = !(temp1 == temp2);
                                break;
                            default: break;
                        }
                        break;

                }
            }
            return has_changed;
        }
        /// <summary>
        /// Adds name plus parent to the skip list, creating the list on first use, and both walks
        /// then skip that identity. Adding the same pair twice throws from Hashtable.Add.
        /// </summary>
        public void MakeExceptionForControl(string control_name_to_ignore, string control_parent_name)
        {
            if (ignore_these == null)
                ignore_these = new System.Collections.Hashtable();
            ignore_these.Add(control_name_to_ignore + control_parent_name, control_name_to_ignore + control_parent_name);
        }
        /// <summary>
        /// Appends each selected item followed by a pipe, using the ValueMember column for
        /// DataRowView items. Selecting A and C gives "A|C|", and no selection gives an empty
        /// string.
        /// </summary>
        private static string GetStringRepresentationOfListBox(System.Windows.Forms.ListBox box)
        {
            string str = string.Empty;
            foreach (int index in box.SelectedIndices)
            {
                if (box.Items[index] is System.Data.DataRowView)
                {
                    System.Data.DataRowView temp = (System.Data.DataRowView)box.Items[index];
                    str = str + temp[box.ValueMember] + "|";
                }
                else
                {
                    String hold = box.Items[index].ToString();
                    str = str + hold + "|";
                }
            }
            return str;
        }
        /// <summary>
        /// Same format for checked items; DataRowView items throw instead of being converted.
        /// </summary>
        private static string GetStringRepresentationOfCheckListBox(System.Windows.Forms.CheckedListBox clb)
        {
            string str = "";
            for (int i = 0; i < clb.CheckedItems.Count; i++)
            {
                if (clb.CheckedItems[i] is System.Data.DataRowView)
                {
                    throw new Exception("Data Binding NOT Supported Check list box");
                }
                str = str + clb.CheckedItems[i].ToString() + "|";
            }
            return str;
        }
        /// <summary>
        /// Splits a pipe-terminated representation. The trailing pipe leaves an empty last element,
        /// so "A|C|" gives A, C and an empty string.
        /// </summary>
        public static string[] GetCheckedIndices(string representation)
        {
            return representation.Split('|');
        }
        /// <summary>
        /// Performs the same split as GetCheckedIndices.
        /// </summary>
        public static string[] GetCheckedValues(string representation)
        {
            return representation.Split('|');
        }
    }
}
