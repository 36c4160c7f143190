// Writes CREATEHT4.sql, the database script the Update job reads beside the program, from
// Database/HiTrack_4 and Database/HT4Merge: a first line "-- DATABASE VERSION:<n>" (one above the
// seed's), then per database a USE line and each statement or routine as its own GO batch, with no
// DELIMITER lines. Seed rows stay INSERTs, so no .bcp file is needed. The tables whose seed rows
// are the site's own (its users, facility, settings, history, custom letter templates, risk
// indicators) are excluded from the static data the update rewrites (--^ lines).
// An inline MSBuild task (RoslynCodeTaskFactory), run by the CreateHT4Script target of
// HiTrack4DatabaseManager.csproj: <CreateHT4 Root="<Database folder>" Target="<output file>" />
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Build.Framework;
using Microsoft.Build.Utilities;

public class CreateHT4 : Task
{
	[Required]
	public string Root { get; set; }

	[Required]
	public string Target { get; set; }

	static readonly Dictionary<string, string[]> SiteTables = new Dictionary<string, string[]>
	{
		{ "HITRACK_4", new[] { "Database_History", "Setting", "Facility", "Party", "Person", "HT_User",
			"HT_User_In_User_Group", "Contact_Role", "Party_Known_To_Facility",
			"Protocol_Used_By_Facility", "Letter_Usage", "Equipment", "Equipment_Used_At_Facility",
			"Letter_Template_Custom", "Merge_Fields_for_Letter_Templates_Custom", "Risk_Indicator_Group", "Risk_Indicator" } }
	};

	static readonly Regex Routine = new Regex(@"^CREATE\s+(OR\s+REPLACE\s+)?(PROCEDURE|FUNCTION|TRIGGER|VIEW)\b", RegexOptions.IgnoreCase | RegexOptions.CultureInvariant);

	static bool At(string text, int i, string s)
	{
		return string.CompareOrdinal(text, i, s, 0, s.Length) == 0;
	}

	/// <summary>The file's statements, split at its delimiter outside quotes and comments.</summary>
	static List<string> Statements(string text)
	{
		var found = new List<string>();
		var cur = new StringBuilder();
		string delim = ";";
		int i = 0;
		while (i < text.Length)
		{
			if ((i == 0 || text[i - 1] == '\n') && Regex.IsMatch(text.Substring(i, Math.Min(10, text.Length - i)), @"^DELIMITER\s", RegexOptions.IgnoreCase | RegexOptions.CultureInvariant))
			{
				int end = text.IndexOf('\n', i);
				end = end < 0 ? text.Length : end;
				delim = text.Substring(i + 10, end - i - 10).Trim();
				i = end + 1;
				continue;
			}
			char c = text[i];
			if (At(text, i, "--") || c == '#')
			{
				int end = text.IndexOf('\n', i);
				end = end < 0 ? text.Length : end;
				cur.Append(text, i, end - i);
				i = end;
				continue;
			}
			if (At(text, i, "/*"))
			{
				int end = text.IndexOf("*/", i + 2, StringComparison.Ordinal) + 2;
				cur.Append(text, i, end - i);
				i = end;
				continue;
			}
			if (c == '\'' || c == '"' || c == '`')
			{
				int j = i + 1;
				while (j < text.Length)
				{
					if (text[j] == '\\' && c != '`')
					{
						j += 2;
						continue;
					}
					if (text[j] == c)
					{
						if (j + 1 < text.Length && text[j + 1] == c)
						{
							j += 2;
							continue;
						}
						break;
					}
					j++;
				}
				cur.Append(text, i, Math.Min(j + 1, text.Length) - i);
				i = j + 1;
				continue;
			}
			if (At(text, i, delim))
			{
				found.Add(cur.ToString());
				cur.Clear();
				i += delim.Length;
				continue;
			}
			cur.Append(c);
			i++;
		}
		found.Add(cur.ToString());
		// comment-only lines go; what is left of a statement is one batch
		var result = new List<string>();
		foreach (string s in found)
		{
			var lines = s.Split('\n').Where(l => !Regex.IsMatch(l, @"^\s*(--|#)") && l.Trim().Length > 0).Select(l => l.TrimEnd()).ToList();
			if (lines.Count > 0)
				result.Add(string.Join("\n", lines));
		}
		return result;
	}

	public override bool Execute()
	{
		string seed = File.ReadAllText(Path.Combine(Root, "HiTrack_4", "020_seed.sql"), Encoding.UTF8);
		int version = int.Parse(Regex.Match(seed, @"INSERT INTO `Database_History`.*?VALUES\s*\(\s*'[^']*',\s*'[^']*',\s*(\d+)", RegexOptions.Singleline).Groups[1].Value) + 1;
		var output = new List<string> { "-- DATABASE VERSION:" + version };
		foreach (string db in new[] { "HiTrack_4", "HT4Merge" })
		{
			string[] tables;
			if (SiteTables.TryGetValue(db.ToUpperInvariant(), out tables))
				output.AddRange(tables.Select(t => "--^" + db.ToUpperInvariant() + ":" + t));
			output.Add("USE " + db.ToUpperInvariant());
			foreach (string name in Directory.GetFiles(Path.Combine(Root, db)).Select(Path.GetFileName).OrderBy(n => n, StringComparer.Ordinal))
			{
				if (!name.EndsWith(".sql", StringComparison.Ordinal))
					continue;
				foreach (string statement in Statements(File.ReadAllText(Path.Combine(Root, db, name), Encoding.UTF8)))
				{
					string s = statement;
					if (s.StartsWith("INSERT INTO `Database_History`", StringComparison.Ordinal))
						s = Regex.Replace(s, @"(VALUES\s*\(\s*'[^']*',\s*'[^']*',\s*)\d+", "${1}" + version);
					if (!Routine.IsMatch(s))
						// the stand-in reads other statements as T-SQL, where a backslash is plain text
						s = Regex.Replace(s, @"'(?:[^'\\]|''|\\.)*'", m => m.Value.Replace("\\\\", "\\").Replace("\\'", "''"));
					output.Add(s);
					output.Add("GO");
				}
			}
		}
		File.WriteAllText(Target, string.Join("\n", output) + "\n", new UTF8Encoding(false));
		return true;
	}
}
