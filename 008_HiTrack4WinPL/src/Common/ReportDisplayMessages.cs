/*
 * Holds fixed prompts and option labels for the report screens: no-result notices, loss-filter
 * choices, element-count limits, a deletion check and a save-settings question. Each is a const
 * string read through the type name, with "\n" giving line breaks in the dialog.
 */
namespace HiTrack_4_Win_PL.Common
{
    public class ReportDisplayMessages
    {
        public const string NO_BABIES_RETURNED = "No babies are returned for the selection criteria you mentioned.";
        public const string INCLUDE_BOTH_LOSSES = "Include Babies with either Confirmed Losses or Suspected Losses";
        public const string INCLUDE_CONFIRMED_LOSSES = "Include Only Babies with Confirmed Hearing Losses";
        public const string INCLUDE_SUSPECTED_LOSSES = "Include Only Babies with Suspected Hearing Losses";
        public const string EXTENDED_SCREENING_DEFINITION = "Include babies having Could Not Test and Invalid test results also as screened";
        /// <summary>
        /// The maximum and minimum element messages only report a limit; the limit values are kept
        /// elsewhere.
        /// </summary>
        public const string MAX_ELEMENT_LIMIT_REACHED = "You have selected the maximum elements allowed.\n\n To add different elements, You need to remove existing elements.";
        public const string MIN_ELEMENT_REACHED = "You must have at least one element inside this group.\n\n Include additional elements before trying to remove this element.";
        public const string DELETE_UDR = "Are you sure you want to permanently delete the selected User Defined Report definition?";
        public const string SETTINGS_CHANGED = "HI*TRACK has detected that you have changed the settings on this report.\n\nDo you want to save these settings?\nIf you press No, you will lose your changes.";

        /// <summary>
        /// Unlike InformationalMessages, this constructor is public, so instances can be created,
        /// though the constants are reached through the type itself.
        /// </summary>
        public ReportDisplayMessages() { }
    }
}
