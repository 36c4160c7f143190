using System.Reflection;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Controls;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// Letter Templates' editor: a caret move only shows the caret's format in the tool boxes; a
    /// template loaded before the editor is shown keeps its fonts; a lone field mark takes
    /// Backspace and Delete as plain keys.
    /// </summary>
    public class RtfEditorTests
    {
        // A 12 pt template while the size box shows 10: the boxes brought to the caret's font wrote
        // that font back at the caret, which Mono's RichTextBox answered with a NullReferenceException.
        [Fact]
        public void MovingTheCaretLeavesTheTemplateAsLoaded()
        {
            Display.Ensure();
            using (Form form = new Form())
            {
                RtfEditor editor = new RtfEditor();
                form.Controls.Add(editor);
                form.Show();
                editor.LoadRTF(@"{\rtf1\ansi\deff0{\fonttbl{\f0 Times New Roman;}}\f0\fs24 Dear \'abPhysician_Name\'bb,\par\par Sincerely,\par }");
                string loaded = editor.RTFText();
                RichTextBox text = (RichTextBox)typeof(RtfEditor).GetField("m_textBox", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(editor);
                foreach (int position in new[] { 5, 0, text.TextLength, 3 })
                    text.Select(position, 0);
                Assert.Equal(loaded, editor.RTFText());
            }
        }

        // A field mark without its partner: Backspace right after a lone » and Delete on a lone «
        // are left to the box as plain keys, and the text stays as it was.
        [Fact]
        public void AFieldMarkWithoutItsPartnerTakesBackspaceAndDeleteAsPlainKeys()
        {
            Display.Ensure();
            using (Form form = new Form())
            {
                RtfEditor editor = new RtfEditor();
                form.Controls.Add(editor);
                form.Show();
                RichTextBox text = (RichTextBox)typeof(RtfEditor).GetField("m_textBox", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(editor);
                MethodInfo keyDown = typeof(RtfEditor).GetMethod("m_textBox_KeyDown", BindingFlags.NonPublic | BindingFlags.Instance);
                foreach (string letter in new[] { @"Dear Physician\'bb,", @"Dear \'abPhysician," })
                {
                    editor.LoadRTF(@"{\rtf1\ansi\deff0{\fonttbl{\f0 Times New Roman;}}\f0\fs24 " + letter + @"\par }");
                    string loaded = text.Text;
                    bool back = loaded.Contains("»");
                    text.Select(back ? loaded.IndexOf('»') + 1 : loaded.IndexOf('«'), 0);
                    keyDown.Invoke(editor, new object[] { text, new KeyEventArgs(back ? Keys.Back : Keys.Delete) });
                    Assert.Equal(loaded, text.Text);
                }
            }
        }

        // Letter Templates loads its first template before its dialog is shown: shown, the 12 pt
        // template is still 12 pt and unchanged, so leaving it asks nothing.
        [Fact]
        public void ATemplateLoadedBeforeItsFormIsShownKeepsItsFont()
        {
            Display.Ensure();
            using (Form form = new Form())
            {
                RtfEditor editor = new RtfEditor();
                form.Controls.Add(editor);
                editor.LoadRTF(@"{\rtf1\ansi\deff0{\fonttbl{\f0 Times New Roman;}}\f0\fs24 Dear Physician,\par }");
                form.Show();
                Assert.Contains(@"\fs24", editor.RTFText());
                Assert.False(editor.UnsavedChanges);
            }
        }
    }
}
