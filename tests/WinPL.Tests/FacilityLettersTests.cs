using System;
using System.Collections;
using System.Data;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using HiTrack_4.BusinessLayer;
using HiTrack_4_Win_PL.Forms;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Letters (the facility's letters screen): a printed letter is signed by the chosen contact;
    /// a letter resent from the history leaves the pending letters ungenerated; a user without Add
    /// New Records does neither.
    /// </summary>
    public class FacilityLettersTests
    {
        private static readonly Guid Main = new Guid("115A570F-AA48-547A-B5AE-B920032BB189");

        // A baby in inpatient screening whose mother (its primary contact) has an Inpatient Pass
        // PC letter queued; returns the letter's copy id.
        private static Guid QueueLetter()
        {
            babyDetail bd = new babyDetail(TestDb.ConnectionString, "admin", 60);
            Guid baby = bd.GetNextGuid();
            string fresh = Guid.NewGuid().ToString("N");
            bd.BabyDetailInsert(baby, "L" + fresh.Substring(0, 10), "Ann", "", "M" + fresh.Substring(10, 10), new Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643"),
                Main, Guid.Empty, -1, "", 'N', 'N', 38, "", 3200, 'N', -1, Main, DateTime.Today, 'N', "", "", "", 'F', "admin",
                new Guid("ABABABAB-FA1C-4398-9230-045D31321600"), new Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643"), new Guid("AD105D1A-B10F-ACE0-0000-000000000001"), DateTime.Now);
            PersonInfo pi = new PersonInfo(TestDb.ConnectionString, "admin", 60);
            Guid mother = pi.AddPerson(Common.Hash("last_name", "Mum", "first_name", "Mary", "is_person", "Y", "deleted", "N", "gender", "F", "change_user_id", "admin"), Main);
            pi.AddAddress(Common.Hash("party_id", mother, "line_1", "1 Main St", "city", "Logan", "state", "UT", "zip", "84321", "change_user_id", "admin"));
            Contacts contacts = new Contacts(TestDb.ConnectionString, baby, "B", "A");
            contacts.SetSessionVariables("admin", 60);
            contacts.LoadData(baby);
            string msg = "";
            Assert.True(contacts.AddContactRole(mother, new Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657"), ref msg) && contacts.FinishTrans(ref msg), msg);
            LetterGenerator gen = MainForm.Session.Facility.LetterGen;
            gen.RequestLetters(baby, Main, "CCCCCCCC-FA1C-4398-9230-045D3CE59800", LetterGenerator.TransitionType.Manual);
            bool ei = false; int other = 0; DateTime started = DateTime.MinValue;
            return (Guid)gen.PendingLetters('B', baby, Main, ref ei, ref other, ref started, Common.DATE_NULL).Tables["procPendingLetters"].Rows[0]["Letter_Copy_id"];
        }

        // Signed in at Main Facility, its letters including babies in inpatient screening. The
        // screen opens the letters with xdg-open, here one that opens nothing, and its questions
        // are answered Yes.
        private static Timer SignIn()
        {
            BabyScreenTests.OpenBaby();
            MainForm.Session.Facility.Name = "Main Facility";
            MainForm.Session.Facility.LetterGen.GenerateForIPBabies = true;
            // The wait cursor is set on the main window: its Form part is made.
            typeof(Form).GetConstructor(Type.EmptyTypes).Invoke(MainForm.htNav.MainForm, null);
            string bin = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ht4-open")).FullName;
            File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh\nexit 0\n");
            System.Diagnostics.Process.Start("chmod", "+x " + Path.Combine(bin, "xdg-open")).WaitForExit();
            if (!Environment.GetEnvironmentVariable("PATH").StartsWith(bin))
                Environment.SetEnvironmentVariable("PATH", bin + ":" + Environment.GetEnvironmentVariable("PATH"));
            Timer answer = new Timer { Interval = 200 };
            answer.Tick += delegate { foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList()) f.DialogResult = DialogResult.Yes; };
            answer.Start();
            return answer;
        }

        private static string Text(Guid copy)
        {
            int format = 0;
            object text = MainForm.Session.Facility.LetterGen.RetrieveArchivedLetterData(copy, ref format);
            return text == DBNull.Value ? null : (string)text;
        }

        // Print with one of two letters ticked and the facility's seeded contact chosen as
        // Signature 1: the letter is signed by him.
        [Fact]
        public void APrintedLetterIsSignedByTheChosenContact()
        {
            using (SignIn())
            {
                Guid printed = QueueLetter(), later = QueueLetter();
                using (FacilityLettersForm screen = new FacilityLettersForm())
                {
                    foreach (DataRow row in ((DataTable)SettingsScreenTests.Field(screen, "letter_pending")).Rows)
                        row["Print"] = printed.Equals(row["Letter_Copy_id"]);
                    ((ComboBox)SettingsScreenTests.Field(screen, "ddlFirstSig")).SelectedValue = new Guid("B7CC33E8-1D38-53AB-8357-F456BE15A8C6");
                    SettingsScreenTests.Call(screen, "btnPrintPending_Click");
                }
                Assert.Contains("System Administrator", Text(printed));
                Assert.Null(Text(later));
            }
        }

        // Letter History, Resend ticked on a printed letter: a pending letter keeps no text.
        [Fact]
        public void AResendGeneratesNoPendingLetter()
        {
            using (SignIn())
            {
                Guid printed = QueueLetter();
                MainForm.Session.Facility.LetterGen.GenerateLetterTextForQueue(Main, Guid.Empty, new Hashtable());
                MainForm.Session.Facility.LetterGen.PendingLetterStateChange(printed, "Y");
                Guid pending = QueueLetter();
                using (FacilityLettersForm screen = new FacilityLettersForm())
                {
                    foreach (DataRow row in ((DataTable)SettingsScreenTests.Field(screen, "letter_history")).Rows)
                        row["Resend"] = printed.Equals(row["Letter_Copy_id"]);
                    SettingsScreenTests.Call(screen, "btnResend_Click");
                }
                Assert.Null(Text(pending));
            }
        }

        // A user without Add New Records (the tests' user has no rights): Letters shows no Print,
        // and its Letter History no Resend.
        [Fact]
        public void AUserWithoutAddNewRecordsNeitherPrintsNorResends()
        {
            using (SignIn())
            using (FacilityLettersForm screen = new FacilityLettersForm())
            {
                screen.Show();
                Assert.False(((Button)SettingsScreenTests.Field(screen, "btnPrintPending")).Visible);
                ((TabControl)SettingsScreenTests.Field(screen, "tabLetters")).SelectedIndex = 1;
                Assert.False(((Button)SettingsScreenTests.Field(screen, "btnResend")).Visible);
            }
        }
    }
}
