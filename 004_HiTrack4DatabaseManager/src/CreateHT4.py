#!/usr/bin/env python3
# Writes CREATEHT4.sql, the database script the Update job reads beside the program, from
# Database/HiTrack_4 and Database/HT4Merge: a first line "-- DATABASE VERSION:<n>" (one above the
# seed's), then per database a USE line and each statement or routine as its own GO batch, with no
# DELIMITER lines. Seed rows stay INSERTs, so no .bcp file is needed. The tables whose seed rows
# are the site's own (its users, facility, settings, history, custom letter templates, risk
# indicators) are excluded from the static data the update rewrites (--^ lines).
# Usage: CreateHT4.py <Database folder> <output file>
import os, re, sys

SITE_TABLES = {"HITRACK_4": ["Database_History", "Setting", "Facility", "Party", "Person", "HT_User",
                             "HT_User_In_User_Group", "Contact_Role", "Party_Known_To_Facility",
                             "Protocol_Used_By_Facility", "Letter_Usage", "Equipment", "Equipment_Used_At_Facility",
                             "Letter_Template_Custom", "Merge_Fields_for_Letter_Templates_Custom", "Risk_Indicator_Group", "Risk_Indicator"]}


ROUTINE = re.compile(r"CREATE\s+(OR\s+REPLACE\s+)?(PROCEDURE|FUNCTION|TRIGGER|VIEW)\b", re.I)


def statements(text):
    """The file's statements, split at its delimiter outside quotes and comments."""
    out, cur, delim, i = [], [], ";", 0
    while i < len(text):
        if (i == 0 or text[i - 1] == "\n") and re.match(r"DELIMITER\s", text[i:i + 10], re.I):
            end = text.find("\n", i)
            end = len(text) if end < 0 else end
            delim = text[i + 10:end].strip()
            i = end + 1
            continue
        c = text[i]
        if text.startswith("--", i) or c == "#":
            end = text.find("\n", i)
            end = len(text) if end < 0 else end
            cur.append(text[i:end])
            i = end
            continue
        if text.startswith("/*", i):
            end = text.find("*/", i + 2) + 2
            cur.append(text[i:end])
            i = end
            continue
        if c in "'\"`":
            j = i + 1
            while j < len(text):
                if text[j] == "\\" and c != "`":
                    j += 2
                    continue
                if text[j] == c:
                    if text[j + 1:j + 2] == c:
                        j += 2
                        continue
                    break
                j += 1
            cur.append(text[i:j + 1])
            i = j + 1
            continue
        if text.startswith(delim, i):
            out.append("".join(cur))
            cur, i = [], i + len(delim)
            continue
        cur.append(c)
        i += 1
    out.append("".join(cur))
    # comment-only lines go; what is left of a statement is one batch
    result = []
    for s in out:
        lines = [l.rstrip() for l in s.split("\n") if not re.match(r"\s*(--|#)", l) and l.strip()]
        if lines:
            result.append("\n".join(lines))
    return result


def main(root, target):
    seed = open(os.path.join(root, "HiTrack_4", "020_seed.sql"), encoding="utf-8").read()
    version = int(re.search(r"INSERT INTO `Database_History`.*?VALUES\s*\(\s*'[^']*',\s*'[^']*',\s*(\d+)", seed, re.S).group(1)) + 1
    out = ["-- DATABASE VERSION:%d" % version]
    for db in ("HiTrack_4", "HT4Merge"):
        out += ["--^%s:%s" % (db.upper(), t) for t in SITE_TABLES.get(db.upper(), [])]
        out.append("USE " + db.upper())
        for name in sorted(os.listdir(os.path.join(root, db))):
            if not name.endswith(".sql"):
                continue
            for s in statements(open(os.path.join(root, db, name), encoding="utf-8").read()):
                if s.startswith("INSERT INTO `Database_History`"):
                    s = re.sub(r"(VALUES\s*\(\s*'[^']*',\s*'[^']*',\s*)\d+", r"\g<1>%d" % version, s)
                if not ROUTINE.match(s):
                    # the stand-in reads other statements as T-SQL, where a backslash is plain text
                    s = re.sub(r"'(?:[^'\\]|''|\\.)*'", lambda m: m.group(0).replace("\\\\", "\\").replace("\\'", "''"), s)
                out += [s, "GO"]
    with open(target, "w", encoding="utf-8", newline="\n") as f:
        f.write("\n".join(out) + "\n")


if __name__ == "__main__":
    main(sys.argv[1], sys.argv[2])
