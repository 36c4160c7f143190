/*
 * Builds and parses SQL Server connection strings for the HiTrack_4 database. Named settings live
 * in one Hashtable, pairs outside the maintained list are kept only as joined text, and Encrypt is
 * kept as a separate flag. GetConnectionString writes these out in that order: the table pairs,
 * then the custom text, then "Encrypt=True;" if the flag is set. The constructors,
 * GetDefaultConnection and ConvertToProperties all insert with Hashtable.Add, so adding a key that
 * is already present throws ArgumentException; ReplaceProperty is the way to change one.
 */
using System;
using System.Collections.Generic;
using System.Collections;
using System.Data.SqlClient;

namespace HiTrack_4_Win_PL.Common
{
    public class ConnectionString
    {
        const string strDBName = "HiTrack_4";
        /// <summary>
        /// Membership is a case-sensitive substring test on this comma-joined text, so "Data
        /// Source" counts as maintained but "data source" goes to the custom text.
        /// </summary>
        const string maintained_property_list = "Integrated Security,Persist Security Info,Initial Catalog,Data Source,User ID,Password";

        /// <summary>
        /// Hashtable does not keep insertion order, so the order of pairs in the built string is
        /// not fixed.
        /// </summary>
        Hashtable hashConnect;
        string custom_connection_property_text = "";
        bool encrypt = false;

        public ConnectionString()
        {   // Blank ConnectionString ready to be built with addProperty.
            hashConnect = new Hashtable();
        }

        public ConnectionString(String strConnect)
        {
            hashConnect = new Hashtable();
            ConvertToProperties(strConnect);
        }

        /// <summary>
        /// Username and password are only read for SQL logins, so they may be null when
        /// windowsNTSecurity is true; the custom text is always trimmed, so it must not be null.
        /// </summary>
        public ConnectionString(string serverName, bool windowsNTSecurity, string username, string password, string Optional_CustomConnectionText, bool UseEncryption)
        {
            custom_connection_property_text = Optional_CustomConnectionText.Trim();
            hashConnect = new Hashtable();

            encrypt = UseEncryption;

            if (windowsNTSecurity)
            {
                hashConnect.Add("Integrated Security", "SSPI");
                hashConnect.Add("Persist Security Info", "False");
            }
            else
            {
                hashConnect.Add("User ID", username.Trim());
                hashConnect.Add("Password", password.Trim());
                hashConnect.Add("Persist Security Info", "True");
            }

            hashConnect.Add("Initial Catalog", strDBName);  // Static for this application at this time.
            hashConnect.Add("Data Source", serverName);
        }

        public void AddProperty(string key, string value)
        {
            hashConnect.Add(key, value);
        }

        public string GetProperty(string key)
        {
            // The indexer yields null for a missing key, so ToString then throws
            // NullReferenceException.
            return hashConnect[key].ToString();
        }

        override public String ToString()
        {
            return GetConnectionString();
        }

        /// <summary>
        /// Fills the table with Windows-authenticated settings for a local named instance; if the
        /// object already holds any of these keys, Add throws.
        /// </summary>
        public string GetDefaultConnection()
        {
            hashConnect.Add("Integrated Security", "SSPI");
            hashConnect.Add("Persist Security Info", "False");
            hashConnect.Add("Initial Catalog", strDBName);
            hashConnect.Add("Data Source", "localhost\\hitrack");

            return GetConnectionString();
        }

        public string ReplaceProperty(string property, string newValue)
        {
            // Removing an absent key does nothing, so this works as add-or-replace.
            hashConnect.Remove(property);
            hashConnect.Add(property, newValue);
            return GetConnectionString();
        }

        public string RemoveProperty(string property)
        {
            hashConnect.Remove(property);
            return GetConnectionString();
        }

        public string GetConnectionString()
        {
            string s = "";
            foreach (object k in hashConnect.Keys)
            {
                s = s + k.ToString() + "=" + GetProperty(k.ToString()) + ";";
            }

            if (custom_connection_property_text != "")
                s = s + custom_connection_property_text + ";";

            if (encrypt)
                s += "Encrypt=True;";

            return s;
        }

        public bool EncryptConnection()
        {
            return encrypt;
        }

        public string CustomConnectionPropertyText()
        {
            return custom_connection_property_text;
        }

        /// <summary>
        /// Parses the string into the table, the custom text and the encrypt flag, and returns the
        /// same table object. For example, "Data Source=srv;Encrypt=true;App=X" stores Data Source,
        /// sets encrypt and leaves the custom text as "App=X;".
        /// </summary>
        public Hashtable ConvertToProperties(string strConnect)
        {
            string[] strAttributes = strConnect.Split(';');
            string[] strAttribute = null;

            // Store custom properties into a second hash table
            Hashtable custom_properties = new Hashtable();
            // Reset so that a string without Encrypt turns encryption off, even if an earlier call
            // had set it.
            encrypt = false;

            // Every split piece is read, so a final pair with no trailing ';' is kept; an empty
            // piece after a trailing ';' is ignored below.
            for (int i = 0; i < strAttributes.Length; ++i)
            {
                string strThisAttribute = strAttributes[i];
                strAttribute = strThisAttribute.Split('=');

                if (strAttribute.Length < 2 || strAttribute[0] == "")
                {
                    // Ignore this one, no key/value pair.
                }
                else
                {
                    // Matched case-insensitively and kept out of both tables; any value other than
                    // TRUE, in any case, turns encryption off.
                    if (strAttribute[0].ToUpper() == "ENCRYPT")
                    {
                        if (strAttribute[1].ToUpper() == "TRUE")
                            encrypt = true;
                        else
                            encrypt = false;
                    }
                    else
                    {
                        if (maintained_property_list.Contains(strAttribute[0]))
                            hashConnect.Add(strAttribute[0], strAttribute[1]);
                        else
                            custom_properties.Add(strAttribute[0], strAttribute[1]);
                    }

                    strAttribute = null;
                }
            }

            string custom_properties_text = "";
            // The custom text is replaced, not appended to, on each call, and it is cleared when
            // the string has no custom pairs.
            if (custom_properties.Count > 0)
            {
                foreach (object k in custom_properties.Keys)
                {
                    custom_properties_text = custom_properties_text + k.ToString() + "=" + custom_properties[k.ToString()].ToString() + ";";
                }
                custom_connection_property_text = custom_properties_text;
            }
            else
                custom_connection_property_text = "";
            
            return hashConnect;
        }

    } // ConnectionString
} // HiTrack_4_Win_PL.Common
