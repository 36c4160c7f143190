/*
 * Loads pending letters for a baby or a facility, then generates and opens the chosen ones. Both
 * fetch entry points share one private path. It copies the generator's PendingLetters DataSet and
 * passes back the ei_letters_pending flag, a count and a start date through ref parameters. It
 * returns the pending table with an int Print column set to 0 on every existing row.
 * GenerateAndLaunchSelectedLetters queues letter text, merges the selected letter-copy ids into a
 * DOCX file, an RTF file or both in the Letters folder, and checks that they exist. It opens each
 * with the desktop's handler and waits for it to exit, keeping the template file renamed aside
 * during a DOCX batch.
 */
using System;
using System.Data;
using System.Diagnostics;
using System.Windows.Forms;
using System.Collections;
using System.Threading;

using HiTrack_4_Win_PL.Forms;
using HiTrack_4.BusinessLayer;

namespace HiTrack_4_Win_PL.Common.Letters
{
	/// <summary>
	/// Methods Manipulating and Generating Data for "Pending Letters"
	/// </summary>
    public class PendingLetterProcessor
    {
        /// <summary>
        /// The baby variant discards the start date and passes DATE_NULL as the override;
        /// other_facility_letters receives the count the generator reports.
        /// </summary>
        public static DataTable FetchPendingLettersForBaby(
            LetterGenerator letter_generator, Guid baby_id, Guid letter_facility_id, ref bool ei_letters_pending,
            ref int other_facility_letters)
        {
            DateTime start_date = new DateTime();
            return FetchPendingLettersForParty(letter_generator,
                System.Convert.ToChar(LetterUtilities.BABY), baby_id, letter_facility_id,
                ref ei_letters_pending, ref other_facility_letters, ref start_date, HiTrack_4.BusinessLayer.Common.DATE_NULL);
        }
        
        /// <summary>
        /// The facility variant uses the facility as both party and letter facility, and hands the
        /// first letter date back in start_date.
        /// </summary>
        public static DataTable FetchPendingLettersForFacility(
            LetterGenerator letter_generator, Guid facility_id, ref bool ei_letters_pending,
            ref DateTime start_date, DateTime startdate_override)
        {
            //Not the same function call made from the EditLetter Form, no challenges are used in the from. Leave the dummy int count in there. (not used)
            int dummy_count = 0;
            return FetchPendingLettersForParty(letter_generator, 
				System.Convert.ToChar(LetterUtilities.FACILITY), facility_id, facility_id, 
				ref ei_letters_pending, ref dummy_count, ref start_date, startdate_override);
        }
        private static DataTable FetchPendingLettersForParty(
            LetterGenerator letter_generator,  char party_type, Guid party_id, Guid letter_facility_id,
            ref bool ei_program_letters_pending, ref int other_facility_letters, 
            ref DateTime started_date, DateTime startdate_override)
        {
            DateTime start_date = new DateTime();
            // DataSet.Copy makes a separate copy, so the Print column is added to that copy and
            // not to the DataSet the generator returned.
            DataSet ds = letter_generator.PendingLetters(party_type, party_id, letter_facility_id,
				ref ei_program_letters_pending, ref other_facility_letters, ref start_date, startdate_override).Copy();
            // The local is written by the generator and only then passed back through
            // started_date.
            started_date = start_date; //first letter date

            DataTable dt = ds.Tables[LetterPendingConstants.MAPPING_NAME];

            // Print has no default value, which is why every existing row is set to 0 below; rows
            // added later would hold DBNull.
            DataColumn col = new DataColumn("Print", 
                                            typeof(int));                // create new datacolumn
            dt.Columns.Add(col);                                        // add datacolumn to pending letter datatable

            foreach (DataRow dr in dt.Rows)                             // init all datacolumn rows to zero.
                dr["Print"] = 0;

			return dt;
		}

		/// <param name="Optional_baby_id">used if called from Edit Baby Letters</param>
		public static string GenerateAndLaunchSelectedLetters(
											System.Guid facility_id, bool do_events, 
											ref ArrayList Letter_Copy_IDs,
											ref ArrayList Letter_Copy_IDs_second, bool RTFMode,
											Hashtable print_later_ids, 
											ref LetterGenerator letter_generator,
											Guid Optional_baby_id)
		{
			string file_name = "";
			string letter_filename_second_type = "";
			
			// The file name comes from the current time, with the primary format's extension: DOCX
			// normally, RTF in RTFMode.
			if(RTFMode == false)
				file_name = CommonFunctions.UniqueFilename(DateTime.Now, "docx");
			else
				file_name = CommonFunctions.UniqueFilename(DateTime.Now, "rtf");

			
			// The second file swaps the extension on the same base name; with a unique name X.docx
			// the two files are Letter_Temp + X.docx and Letter_Temp + X.rtf.
			string letter_filename_dottype		= LetterUtilities.Letter_Temp + file_name;
			if(RTFMode == false)
				letter_filename_second_type = letter_filename_dottype.Replace("docx", "rtf");
			else
				letter_filename_second_type = letter_filename_dottype.Replace("rtf", "docx");

			string txt_errors = string.Empty;

			// RaiseEvents is switched on only around the generation and merge calls and switched
			// off after them.
			if (do_events)
                letter_generator.RaiseEvents = true;

			MainForm.ShowUserWaitUI(true);

			// Letter text for the queue is generated first, and the merges below then write the
			// listed letter copies to files.
			letter_generator.GenerateLetterTextForQueue(facility_id, Optional_baby_id, print_later_ids);

			// Letter_Copy_IDs go to the primary format and Letter_Copy_IDs_second to the other. In
			// RTFMode the first list is merged as RTF data and the second as documents, otherwise
			// the reverse. Errors from every merge accumulate in txt_errors.
			if(RTFMode)	{
				letter_generator.MergeRTFDataToFile(Letter_Copy_IDs, letter_filename_dottype, facility_id, ref txt_errors);
                if (Letter_Copy_IDs_second.Count > 0) {
					letter_generator.MergeLetterDocumentsToFile(Letter_Copy_IDs_second, letter_filename_second_type, facility_id, ref txt_errors);
				}
			}
			else {
				letter_generator.MergeLetterDocumentsToFile(Letter_Copy_IDs, letter_filename_dottype, facility_id, ref txt_errors);
                if (Letter_Copy_IDs_second.Count > 0) {
					letter_generator.MergeRTFDataToFile(Letter_Copy_IDs_second, letter_filename_second_type, facility_id, ref txt_errors); 
				}
			}

			if(do_events)
				letter_generator.RaiseEvents = false;

			MainForm.ShowUserWaitUI(false);
															
			// Merge errors are shown but do not stop the run; only a missing output file below
			// ends it.
			if (txt_errors.Trim() != string.Empty)
				MessageBox.Show("The following errors occurred when writing the letter data to the file:\n\n" + txt_errors,
					"HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
			// Each list that had ids must have produced its file, else an empty string is returned
			// before anything is opened.
			if(Letter_Copy_IDs.Count > 0 )	{
				if(System.IO.File.Exists(letter_filename_dottype) == false)	{
					MessageBox.Show("Merged Letters Document could not be created and/or opened!\nFile:" + letter_filename_dottype,
						"HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
					return "";
				}
			}
			if(Letter_Copy_IDs_second.Count > 0) {
				if(System.IO.File.Exists(letter_filename_second_type) == false)	{
					MessageBox.Show("Merged Letters Document (for RTF letters) could not be created and/or opened!\nFile:" + letter_filename_second_type,
						"HI*TRACK", MessageBoxButtons.OK, MessageBoxIcon.Error);
					return "";
				}
			}

			// When both lists have ids, two files will open, so the user is warned to print each
			// one.
			if(Letter_Copy_IDs.Count > 0 && Letter_Copy_IDs_second.Count > 0) 
				MessageBox.Show("The letters that have been selected to print include both RTF and DOCX formats\n" +
					"and will be opened as two seperate batches in your word processor.\n" +
					"Please remember to use the Print feature from the RTF document and the DOCX document to completely " +
					"print these letters."
					, "HI*TRACK",
					MessageBoxButtons.OK,
					MessageBoxIcon.Warning);

			// In DOCX mode the template is renamed to HitrackLetterTemplate.1dot before the files
			// open and renamed back after. A failed rename is only reported.
			string impostor_name = LetterUtilities.Letter_Temp + 
				LetterUtilities.WORD_DOT_FILE.Replace(".dot", ".1dot");

			if (RTFMode == false)	{
				try	{
					if (System.IO.File.Exists(LetterUtilities.Letter_Temp + LetterUtilities.WORD_DOT_FILE))
						HiTrack_4.BusinessLayer.Common.RenameFile(LetterUtilities.Letter_Temp + LetterUtilities.WORD_DOT_FILE, 
							impostor_name);
				}
				catch (Exception f)	{
					MessageBox.Show("Could not rename DOT file: " + f.Message + 
						"\nOne cause may be that there is already a Letters Batch open.");
				}
			}
			// LaunchWord blocks until the opened process exits, so the files open one after the
			// other and the template is restored only after both have closed.
			if (Letter_Copy_IDs.Count > 0)
				LaunchWord(letter_filename_dottype);
			if (Letter_Copy_IDs_second.Count > 0)
				LaunchWord(letter_filename_second_type);
			if (RTFMode == false)		{
				try	{
					if (System.IO.File.Exists(impostor_name))
						HiTrack_4.BusinessLayer.Common.RenameFile(impostor_name, 
							LetterUtilities.Letter_Temp + LetterUtilities.WORD_DOT_FILE);
				}
				catch (Exception f)	{
					MessageBox.Show("Could not restore DOT file: " + f.Message);
				}
			}
			// Returns the primary file path even when Letter_Copy_IDs was empty and only the
			// second file was made.
			return letter_filename_dottype;
		}

		/// <summary>
		/// Opens the file with CommonFunctions.DesktopStartInfo, waits for the process to exit and
		/// reports a non-zero exit code.
		/// </summary>
		private static void LaunchWord(string filetoopen)		{
			Process wordprocess = new Process();
			wordprocess.EnableRaisingEvents = false;
			wordprocess.StartInfo = CommonFunctions.DesktopStartInfo(filetoopen);
			try	{
				bool process_started = wordprocess.Start();
				int retcode = 0;
				if (wordprocess != null)
				{
					if (process_started)
					{
						wordprocess.WaitForExit();
						retcode = wordprocess.ExitCode;
						if (wordprocess != null)
							wordprocess.Close();
					}
					else {//Looks like the Wordprocess is already started
						// Start returns false when no new process was started, as when an already
						// running instance takes the file; the code waits three seconds and treats
						// that as success.
						Thread.Sleep(3000); //Wait until it is started
						//proceed with retcode 0 and let winword handle it
						retcode = 0;
					}
				}
				if (retcode != 0)
					MessageBox.Show("winword.exe did not exit correctly, code =" + retcode.ToString());
			}
			catch(InvalidOperationException e)	{
				// An InvalidOperationException whose message contains "No process" is ignored; any
				// other is rethrown.
				if (e.Message.IndexOf("No process") < 0)	{
					throw e;
				}
				//else ignore it
			}

		}
	}
}
