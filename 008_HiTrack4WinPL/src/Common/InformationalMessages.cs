/*
 * Holds fixed user-facing text for export, overwrite and delete prompts and for the letter,
 * encryption and empty-transfer warnings, plus a version label. Callers read the constants through
 * the type name and pass them to dialogs, where each "\n" becomes a line break.
 */
using System;

namespace HiTrack_4_Win_PL.Common
{
    public class InformationalMessages
    {
        /// <summary>
        /// C# inlines const values into the code that uses them, so changing one text means
        /// rebuilding every assembly that reads it.
        /// </summary>
        public const string VERSION = "Version 4.6.4";
        public const string EXPORT_SUCCESS = "HI*TRACK has created your transfer file as:\n\n";
        public const string EXPORT_SUCCESS_FACILITY_GROUP = "HI*TRACK has created your Facility Group transfer files as:\n(all files should be sent to your central coordinator.)\n\n";
        public const string OVERWRITE_PREVIOUS_EXPORT_FILES = "HI*TRACK has detected that there are previously exported files in this directory. Do you want HI*TRACK to overwrite them?";
        public const string EQUIPMENT_DELETE_WARNING = "HI*TRACK will now delete this merge source for this facility.\n\n This operation cannot be undone. Do you still want to continue?";
        public const string NO_LETTER_RECIPIENT = "Could not resend one of the selected letters because no recipient is specified.\nUse the Demographics screen to enter a Primary Contact or Primary Care Provider";
        public const string NOT_ENCRYPTED = "Note:  This option DOES NOT ENCRYPT your data.   Sharing this data using email or any other non-secure network is NOT advised.";
        public const string EXPORTED_NO_BABIES = "Warning:  This transfer file contains no baby records.";

        /// <summary>
        /// The private constructor stops any instance from being created; only the constants are
        /// meant to be used.
        /// </summary>
        private InformationalMessages() { }
    }
}
