/*
 * Restores saved control state onto a Windows Forms control tree from a Hashtable keyed by control
 * name plus parent name. It also converts an Xceed WPF data grid's auto-filter picks and user
 * settings to and from one text block. DisplayContents walks a parent's direct children, and
 * ProcessExistingControl picks a handler for each keyed child by its exact runtime type name. A
 * child of an unlisted type is treated as a container whose stored value is a nested Hashtable,
 * and it is walked again. GetXMLSettingsForXceedWPFDataGrid writes the text that
 * LoadXMLSettingsForXceedWPFDataGrid parses, so both must agree on markers and separators.
 */
using System;
using System.Windows.Forms;
using System.Collections;
using HiTrack_4_Win_PL.Controls.Settings;
using System.Data;

namespace HiTrack_4_Win_PL.Common
{
	internal class SettingDisplayer
	{
		/// <summary>
		/// Private constructor, so the class is used only through its static members.
		/// </summary>
		private SettingDisplayer()
		{
		}

		/// <summary>
		/// Accepts two stored forms: a storage element that rebinds the list's data source, or a
		/// pipe-separated string of checked values; a target of any other type leaves the control
		/// untouched.
		/// </summary>
		private static void DisplayDataBoundCheckedListBox(HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox cntl, object target)
		{
			if(target is DBCheckedListBoxStorageElement)
			{
				CompleteDBCheckedListBoxDisplay(cntl, target);
			}
			else if(target is string)
			{
				// The string form names entries of cntl.Values, not the displayed item text. So a
				// scratch CheckedListBox is filled with the values' strings, checked by the shared
				// pipe logic, and its check states are copied back index by index; this relies on
				// Values and Items having the same order.
				CheckedListBox temp = new CheckedListBox();
				for(int i = 0; i < cntl.Items.Count; i++)
					temp.Items.Add(cntl.Values[i].ToString());
				
					BasicDBCheckedListBoxDisplay(temp, target);

					for(int i = 0; i < cntl.Items.Count; i++)
						cntl.SetItemChecked(i, temp.GetItemChecked(i));
			}
		}

		private static void CompleteDBCheckedListBoxDisplay(HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox cntl, object target)
		{
			DBCheckedListBoxStorageElement element = (DBCheckedListBoxStorageElement)target;
			// The data source is assigned before BindData so the binding reads the stored source.
			cntl.DataSource = element.Source;
			cntl.BindData(HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox.CheckingLogic.External);
		}

		/// <summary>
		/// Every item is unchecked first, so items missing from target end unchecked. Example:
		/// "A||C" splits into "A", "" and "C"; the empty piece is skipped, A and C are checked if
		/// present, and names not in the list are ignored.
		/// </summary>
		private static void BasicDBCheckedListBoxDisplay(CheckedListBox cntl, object target)
		{
			for(int i = 0; i < cntl.Items.Count; i++)
				cntl.SetItemChecked(i, false);

			string targetstring = target.ToString();
			string[] items = targetstring.Split(new Char[]{'|'});

			foreach(string item in items)
			{
				if(item != string.Empty)
				{
					if(cntl.Items.Contains(item))
						cntl.SetItemChecked(cntl.Items.IndexOf(item), true);
				}
			}
		}

		/// <summary>
		/// target must be a string holding a '+': text before the first '+' is the from part and
		/// text between the first and second '+' is the grouped part. With no '+', index [1] throws
		/// IndexOutOfRangeException.
		/// </summary>
		private static void GroupBuilderDisplay(HiTrack_4_Win_PL.Controls.GroupBuilder cntl, object target)
		{
			string representations = (string)target;
			string fromStr = representations.Split(new Char[]{'+'})[0];
			string groupedString = representations.Split(new Char[]{'+'})[1];

			cntl.SetGroupsFromStringRepresentations(fromStr, groupedString);
		}

    #region bugfix - old DataGrid control causes error...
    /// <summary>
    /// Restores the data source, sort order and column widths of a legacy DataGrid from a
    /// DataGridStorageElement.
    /// </summary>
    private static void DisplayDataGrid(System.Windows.Forms.DataGrid grid, object target)
    {
      DataGridStorageElement element = (DataGridStorageElement)target;
      if (element.Source != null && element.Source.Columns.Count > 0)
        grid.DataSource = element.Source;
      else
      {
        // With no source or no columns, an empty table gets one column per stored width key, so
        // headers show and widths can still map. Hashtable key order is not defined, so column
        // order may differ from the saved grid.
        DataTable blankTable = new DataTable();
        #region bug fix - for grids that come back empty...
        Array keyVals = Array.CreateInstance(typeof(string), element.ColumnWidths.Keys.Count);
        element.ColumnWidths.Keys.CopyTo(keyVals, 0);

        for (int x = 0; x < keyVals.Length; x++)
          blankTable.Columns.Add(keyVals.GetValue(x).ToString());

        grid.DataSource = blankTable;
        #endregion
      }

      DataView view = CommonFunctions.GetDataViewForGrid(ref grid);
      view.Sort = element.Sort;
      // A default table style is added when none exists, so index 0 below is always valid.
      if (grid.TableStyles.Count == 0)
      {
        grid.TableStyles.Add(new System.Windows.Forms.DataGridTableStyle());
      }
      DataGridTableStyle style = grid.TableStyles[0];

      Hashtable columnWidths = element.ColumnWidths;
      // Widths are applied only when counts match; e.g. 4 stored widths and 5 column styles leave
      // every width as it is. Each MappingName must be a key, since unboxing a missing entry to
      // int throws.
      if (columnWidths.Count != style.GridColumnStyles.Count)
        return;

      for (int x = 0; x < style.GridColumnStyles.Count; x++)
      {
        DataGridColumnStyle column = style.GridColumnStyles[x];
        // use mapping names
        column.Width = (int)columnWidths[column.MappingName];
      }
    }

    /// <summary>
    /// Same steps as DisplayDataGrid for a DataGridView, with widths keyed by each column's
    /// DataPropertyName.
    /// </summary>
    private static void DisplayDataGridView(System.Windows.Forms.DataGridView grid, object target)
    {
      DataGridStorageElement element = (DataGridStorageElement)target;
      if (element.Source != null && element.Source.Columns.Count > 0)
        grid.DataSource = element.Source;
      else
      {
        DataTable blankTable = new DataTable();
        #region bug fix - for grids that come back empty...
        Array keyVals = Array.CreateInstance(typeof(string), element.ColumnWidths.Keys.Count);
        element.ColumnWidths.Keys.CopyTo(keyVals, 0);

        for (int x = 0; x < keyVals.Length; x++)
          blankTable.Columns.Add(keyVals.GetValue(x).ToString());

        grid.DataSource = blankTable;
        #endregion
      }

      DataView view = CommonFunctions.GetDataViewForGridView(ref grid);
      view.Sort = element.Sort;

      // A count mismatch keeps the current widths, as in the DataGrid version.
      if (element.ColumnWidths.Count != grid.Columns.Count)
          return;

      for (int x = 0; x < grid.Columns.Count; x++)
      {
        // use datapropertyname,
        grid.Columns[x].Width = (int)element.ColumnWidths[grid.Columns[x].DataPropertyName];
      }
    }
    #endregion


    #region BugFix: Saving/Loading User grid filter

    /// <summary>
    /// Builds "AutoFilterKeys:" with the keys joined by '|', a blank line, "AutoFilterValues:" with
    /// one entry per key joined by '|', a blank line, then "Xceed XML:" and the serialized
    /// settings. Example: keys Status and Due give "AutoFilterKeys:Status|Due".
    /// </summary>
    public static string GetXMLSettingsForXceedWPFDataGrid(ref Xceed.Wpf.DataGrid.DataGridControl m_DataGridControl)
    {
      System.Text.StringBuilder SettingsAsText = new System.Text.StringBuilder();

      #region Collect NON-VISIBLE AutoFilter Values
      // ItemsSource must be a DataGridCollectionView or null; with null only the Xceed XML section
      // is written.
      Xceed.Wpf.DataGrid.DataGridCollectionView cv = (Xceed.Wpf.DataGrid.DataGridCollectionView)m_DataGridControl.ItemsSource;

      if (cv != null)
      {
        // this is the key structure from the AutoFilterValues hash
        string[] keys = new string[cv.AutoFilterValues.Keys.Count];

        // array of arrays for the collection storage hash
        System.Collections.IList[] values = new System.Collections.IList[cv.AutoFilterValues.Values.Count];

        // complete the right variables...
        cv.AutoFilterValues.Keys.CopyTo(keys, 0);
        // Keys and values are copied from the same dictionary; the loader pairs them by index, so
        // entry x of each array must name the same filter.
        cv.AutoFilterValues.Values.CopyTo(values, 0);

        SettingsAsText.Append("AutoFilterKeys:");
        foreach (string item in keys)
          SettingsAsText.Append(item + "|");

        // Drops the '|' left after the last key.
        SettingsAsText.Remove(SettingsAsText.Length - 1, 1);

        #region collect AutoFilter collections to text
        // iterate the autofilter collections...
        SettingsAsText.Append("\n\nAutoFilterValues:");
        for (int x = 0; x < values.Length; x++)
        {
          // Each filter list is encoded: an empty list as ~NONE~, or its entries joined by '^'
          // with null as !NULL! and DateTime as !{ticks}!, others by ToString. Example: [null,
          // "Open"] becomes "!NULL!^Open".
          Xceed.Utils.Collections.ObservableHashList thisValue = (Xceed.Utils.Collections.ObservableHashList)values.GetValue(x);
          if (thisValue.Count <= 0)
          {
            // indicates that no autofilter entry was created for this filter...
            SettingsAsText.Append("~NONE~|");
          }
          else
          {
            // iterate the filter values...
            for (int i = 0; i < thisValue.Count; i++)
            {
              // check for various stuff...
              if (thisValue[i] == null)
              {
                SettingsAsText.Append("!NULL!^");
              }
              else
              {
                if (thisValue[i].GetType().ToString() == "System.DateTime")
                {
                  DateTime dt = (DateTime)thisValue[i];
                  // Ticks keep the exact DateTime value, so the loader can rebuild it without
                  // culture-dependent date text.
                  SettingsAsText.Append("!{" + dt.Ticks + "}!^");
                }
                else
                  SettingsAsText.Append(thisValue[i].ToString() + "^");
              }
            }

            // remove the tailing "^" when done..
            SettingsAsText.Remove(SettingsAsText.Length - 1, 1);
            SettingsAsText.Append("|");
          }
        }

        // remove tailing pipe.
        SettingsAsText.Remove(SettingsAsText.Length - 1, 1);

        #endregion collect AutoFilter collections to text
      }
      #endregion Collect NON-VISIBLE AutoFilter Values
      // The Xceed section comes last; the loader treats all text after its marker line as XML.
      SettingsAsText.Append("\n\nXceed XML:\n");

      #region Save Xceed XML Settings
      // xceed user settings...
      Xceed.Wpf.DataGrid.Settings.SettingsRepository settingsRepository = new Xceed.Wpf.DataGrid.Settings.SettingsRepository();
      // All user setting categories go into the repository, which is XML-serialized to a memory
      // stream; the stream is rewound before being read back as text.
      m_DataGridControl.SaveUserSettings(settingsRepository, Xceed.Wpf.DataGrid.Settings.UserSettings.All);

      //create a new serializer
      System.Xml.Serialization.XmlSerializer serializer = new System.Xml.Serialization.XmlSerializer(typeof(Xceed.Wpf.DataGrid.Settings.SettingsRepository));

      using (System.IO.MemoryStream outputMemoryStream = new System.IO.MemoryStream())
      {
        //serialize to xml
        serializer.Serialize(outputMemoryStream, settingsRepository);

        //prepare to read from stream
        outputMemoryStream.Seek(0, System.IO.SeekOrigin.Begin);

        //read the result into a stream
        using (System.IO.StreamReader reader = new System.IO.StreamReader(outputMemoryStream))
        {
          SettingsAsText.Append(reader.ReadToEnd());
        }
      }

      #endregion Save Xceed XML Settings

      //Return string object
      return SettingsAsText.ToString();
    }

    /// <summary>
    /// Accepts the full text from GetXMLSettingsForXceedWPFDataGrid or bare XML. With the marker,
    /// everything up to 11 characters past it is cut: "Xceed XML:" is 10 characters plus the
    /// newline.
    /// </summary>
    public static void LoadXMLSettingsForXceedWPFDataGrid(string XMLSettings, ref Xceed.Wpf.DataGrid.DataGridControl m_DataGridControl)
    {
      string XMLSettingsAsText = string.Empty;
      if (XMLSettings.IndexOf("Xceed XML:") != -1)
        XMLSettingsAsText = XMLSettings.Remove(0, XMLSettings.IndexOf("Xceed XML:") + 11);
      else
        XMLSettingsAsText = XMLSettings;

      // Apply saved settings to DataGrid...
      Xceed.Wpf.DataGrid.Settings.SettingsRepository settingsRepository = new Xceed.Wpf.DataGrid.Settings.SettingsRepository();
      //create a new serializer and stream reader 
      System.Xml.Serialization.XmlSerializer serializer = new System.Xml.Serialization.XmlSerializer(typeof(Xceed.Wpf.DataGrid.Settings.SettingsRepository));
      using (System.IO.StringReader inputStringReader = new System.IO.StringReader(XMLSettingsAsText))
      {
        System.Xml.XmlReaderSettings readerSettings = new System.Xml.XmlReaderSettings();
        // DTDs are rejected and no XML resolver is used while reading the settings XML.
        readerSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit;
        readerSettings.XmlResolver = null;
        using (System.Xml.XmlReader xmlReader = System.Xml.XmlReader.Create(inputStringReader, readerSettings))
        {
          //read the settings from the string
          settingsRepository = (Xceed.Wpf.DataGrid.Settings.SettingsRepository)serializer.Deserialize(xmlReader);
        }

        //load the settings
        m_DataGridControl.LoadUserSettings(settingsRepository, Xceed.Wpf.DataGrid.Settings.UserSettings.All);
      }

      #region Load AutoFilter Settings...
      // only run if AutoFilter Markers exist...
      if (XMLSettings.IndexOf("AutoFilterKeys:") != -1 && XMLSettings.IndexOf("AutoFilterValues:") != -1 && XMLSettings.IndexOf("Xceed XML:") != -1)
      {
        Xceed.Wpf.DataGrid.DataGridCollectionView cv = (Xceed.Wpf.DataGrid.DataGridCollectionView)m_DataGridControl.ItemsSource;
        if (cv == null)
          return;

        #region collect filter keys...
        // 15 is the length of "AutoFilterKeys:", and subtracting 2 steps back over the "\n\n"
        // before the values marker.
        int filterKeysStart = XMLSettings.IndexOf("AutoFilterKeys:") + 15;
        int filterKeysEnd = XMLSettings.IndexOf("AutoFilterValues:") - 2;
        string AutoFilterKeys = XMLSettings.Substring(filterKeysStart, filterKeysEnd - filterKeysStart);
        string[] keys = AutoFilterKeys.Split('|');
        #endregion

        #region collect filter text for filtering...
        // 17 is the length of "AutoFilterValues:", with the same 2-character step back before the
        // XML marker.
        int filterValueStart = XMLSettings.IndexOf("AutoFilterValues:") + 17;
        int filterValueEnd = XMLSettings.IndexOf("Xceed XML:") - 2;
        string AutoFilterValues = XMLSettings.Substring(filterValueStart, filterValueEnd - filterValueStart);
        string[] values = AutoFilterValues.Split('|');
        #endregion

        #region complete cross-tab and insert hashtable filters...
        // A key and value count mismatch skips every filter, leaving the grid settings already
        // loaded.
        if (keys.Length != values.Length)
          return;

        for (int x = 0; x < values.Length; x++)
        {
          if (values[x] != "~NONE~")
          {
            // split the distinct values of each item...
            String[] filteredValues = values[x].Split('^');
            // grab the list that this filter represents...
            System.Collections.IList list = cv.DistinctValues[keys[x]];

            foreach (string itemFilter in filteredValues)
            {
              if (itemFilter == "!NULL!")
              {
                // The null token adds a filter only if the distinct list has a null entry.
                if (list.Contains(null))
                {
                  // insert null filter
                  for (int i = 0; i < list.Count; i++)
                  {
                    if (list[i] == null)
                    {
                      cv.AutoFilterValues[keys[x]].Add(list[i]);
                      break;
                    }
                  }
                }
              }
              else
              {
                // For a ticks token, the first entry that converts to an equal DateTime is added;
                // entries that cannot convert are skipped by the empty catch.
                if (itemFilter.StartsWith("!{") && itemFilter.EndsWith("}!"))
                {
                  // is a date time...
                  long dateTick = Convert.ToInt64(itemFilter.Replace("!{", string.Empty).Replace("}!", string.Empty));
                  DateTime thisDate = new DateTime(dateTick);

                  if (list.Contains(thisDate))
                  {
                    for (int i = 0; i < list.Count; i++)
                    {
                      try
                      {
                        if (list[i] != null && Convert.ToDateTime(list[i]) == thisDate)
                        {
                          cv.AutoFilterValues[keys[x]].Add(list[i]);
                          break;
                        }
                      }
                      catch
                      {
                      }
                    }
                  }
                }
                else
                {
                  // Other tokens match the first non-null entry whose ToString equals the saved
                  // text.
                  if (list.Count > 0)
                  {
                    for (int i = 0; i < list.Count; i++)
                    {
                      if (list[i] != null && list[i].ToString() == itemFilter)
                      {
                        cv.AutoFilterValues[keys[x]].Add(list[i]);
                        break;
                      }
                    }
                  }
                }
              }
            }
          }
        }
        #endregion
      }
      #endregion Load AutoFilter Settings...
    }

    #endregion BugFix: Saving/Loading User grid filter







    /// <summary>
    /// Handles one level of children per call; deeper controls are reached when
    /// ProcessExistingControl recurses. Example key: a TextBox "txtName" inside "pnlMain" is stored
    /// as "txtNamepnlMain".
    /// </summary>
    public static void DisplayContents(Control parent, Hashtable contents)
    {
      foreach (Control cntl in parent.Controls)
      {
  			string control_name = cntl.Name + (cntl.Parent != null ? cntl.Parent.Name : "");
			  if(!contents.Contains(control_name))
				  continue;
	
			
			  ProcessExistingControl(cntl, control_name, contents);
      }
    }

		private static void ProcessExistingControl(Control cntl, string control_name, Hashtable contents)
		{
			object target = contents[control_name];

			// Cases match the exact full type name, so a subclass of a listed control falls to the
			// Hashtable recursion at the end.
			switch(cntl.GetType().ToString())
			{
				case "System.Windows.Forms.TextBox":
					cntl.Text = target.ToString();
					return;
				case "System.Windows.Forms.RichTextBox":
					((RichTextBox)cntl).Rtf = target.ToString();
					return;
				case "System.Windows.Forms.RadioButton":
					((RadioButton)cntl).Checked = Convert.ToBoolean(target);
					return;
				case "System.Windows.Forms.CheckBox":
					((CheckBox)cntl).Checked = Convert.ToBoolean(target);
					return;
				case "HiTrack_4_Win_PL.Controls.HTCalendar":
					((HiTrack_4_Win_PL.Controls.HTCalendar)cntl).Date = Convert.ToDateTime(target);
					return;
				case "HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox":
					DisplayDataBoundCheckedListBox((HiTrack_4_Win_PL.Controls.DataBoundCheckedListBox)cntl, target);
					return;
				case "HiTrack_4_Win_PL.Controls.CollapsablePanel":
					HiTrack_4_Win_PL.Controls.CollapsablePanel panel = (HiTrack_4_Win_PL.Controls.CollapsablePanel)cntl;
					// The stored value must be a boxed bool; any other type throws on unboxing.
					panel.IsCollapsed = (bool)target;
					return;
				case "System.Windows.Forms.CheckedListBox":
					BasicDBCheckedListBoxDisplay((CheckedListBox)cntl, target);
					return;
				case "System.Windows.Forms.ListBox":
					ListBox lstbox = (ListBox)cntl;
					// Each saved value picks the first item that matches, by its ValueMember
					// column for data-bound rows or by ToString otherwise; single-select lists end
					// on the last value matched.
					Array selectedValues = StateManager.GetCheckedValues(target.ToString());										 
					foreach(string selected in selectedValues)
					{													
						try
						{
							for(int i=0; i<lstbox.Items.Count; i++)
							{
								if(lstbox.Items[i] is DataRowView)
								{
									DataRowView row = (DataRowView)lstbox.Items[i];
									if(row[lstbox.ValueMember].ToString() == selected)
									{
										// single selection lists use SelectedIndex, others SetSelected
										if(lstbox.SelectionMode==SelectionMode.One)
											lstbox.SelectedIndex = i;
										else
											lstbox.SetSelected(i, true);
										break;
									}
								}
								else
								{
									if(lstbox.Items[i].ToString()==selected)
									{
										// single selection lists use SelectedIndex, others SetSelected
										if(lstbox.SelectionMode==SelectionMode.One)
											lstbox.SelectedIndex = i;
										else
											lstbox.SetSelected(i, true);
										break;
									}
								}
							}
						}
						catch (Exception err)
						{
							// A failure for one value is shown in a message box and the loop goes
							// on with the next value.
							MessageBox.Show(err.ToString());
						}
					}
					return;
		 
				case "System.Windows.Forms.ComboBox":

					ComboBox ddl = (ComboBox)cntl;
					// A bound list sets the item whose ValueMember equals target, skipping null
					// and "0". An unbound list stores an index, used only below the item count;
					// e.g. 5 with 3 items changes nothing.
					if(ddl.DataSource != null)
					{
	
						if(target!=null)
						{
							if(target.ToString()!="0")
							{
								CommonFunctions.SetDDLIndexForValue(ref ddl, ddl.ValueMember, target, -1);
							}
						}
					}
					else
					{
						int setting = Convert.ToInt32(target);
						if(setting < ddl.Items.Count)
						{
							ddl.SelectedIndex = setting;
						}
				
					}
					
					
					return;
				case "HiTrack_4_Win_PL.Controls.LockableDDL":

					((HiTrack_4_Win_PL.Controls.LockableDDL)cntl).SelectedValue = target;
					
					return;
				case "HiTrack_4_Win_PL.Controls.Settings.SettingsList+SettingsEntry":
					((SettingsList.SettingsEntry)cntl).Value = target.ToString();
					return;
				case "System.Windows.Forms.DateTimePicker":
					((DateTimePicker)cntl).Value = Convert.ToDateTime(target);
					return;
 case "System.Windows.Forms.DataGrid":
      DisplayDataGrid((System.Windows.Forms.DataGrid)cntl, target);
      return;
					
				case "HiTrack_4_Win_PL.Common.ScrollableDataGrid":
					DisplayDataGrid((System.Windows.Forms.DataGrid)cntl, target);
					return;
				case "System.Windows.Forms.DataGridView":
					DisplayDataGridView((System.Windows.Forms.DataGridView)cntl, target);
					return;
				case "HiTrack_4_Win_PL.Controls.GroupBuilder":
					GroupBuilderDisplay((HiTrack_4_Win_PL.Controls.GroupBuilder)cntl, target);
					return;

        case "System.Windows.Forms.Integration.ElementHost": // Wpf Xceed DataGrid
          System.Windows.Forms.Integration.ElementHost host = (System.Windows.Forms.Integration.ElementHost)cntl;
          // Only a hosted Xceed DataGridControl is restored; other hosted elements are left as
          // they are, and this case returns without recursing.
          string childname = host.Child.GetType().ToString();
          switch (childname)
          {
            case "Xceed.Wpf.DataGrid.DataGridControl":
              Xceed.Wpf.DataGrid.DataGridControl WPFDataGrid = (Xceed.Wpf.DataGrid.DataGridControl)host.Child;
              LoadXMLSettingsForXceedWPFDataGrid(target.ToString(), ref WPFDataGrid);
              break;
          }   
          return;
			}
			// Any other control is taken as a container; its stored value must be a Hashtable, and
			// the cast throws InvalidCastException if it is not.
			DisplayContents(cntl, (Hashtable)target);
		}
	}
}
