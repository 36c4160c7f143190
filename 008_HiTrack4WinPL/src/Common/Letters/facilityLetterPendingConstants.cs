/*
 * Describes the thirteen columns of a pending-letter grid as parallel arrays, where position i of
 * DISPLAY_NAMES, MAPPING_NAMES and WIDTHS is one column. This layout adds baby and birth-date
 * columns before the letter fields and inpatient and outpatient columns after them. As a result,
 * the index constants are shifted relative to the baby layout: the title sits at 2 rather than 0,
 * and Print at 5 rather than 3.
 */
using System.Linq;
namespace HiTrack_4_Win_PL.Common.Letters
{
    public class FacilityLetterPendingConstants : LetterPendingConstants
    {
        /// <summary>
        /// Each index must stay within the 13 entries. For example, LETTER_COPY_FILE_ID_INDEX 11
        /// maps to "LCF_id" and DATA_FORMAT_INDEX 12 to "data_format".
        /// </summary>
        public const int PRINT_INDEX_GRID = 5;
        public const int NEVER_PRINT_INDEX_GRID = 6;
        public const int LETTER_TITLE_INDEX = 2;
        public const int LETTER_COPY_FILE_ID_INDEX = 11;
        public const int DATA_FORMAT_INDEX = 12;

        public static readonly string[] DISPLAY_NAMES = new string[] 
        { 
            "Baby",
            "DOB",
            "Letter", 
            "Recipient", 
            "Generated On", 
            "Print", 
            "Never Print",
            "Inpatient",
            "IP Date",
            "Outpatient",
            "OP Date",
            "LCF_id",
            "Format"
        };

        public static readonly string[] MAPPING_NAMES = new string[]
        { 
            "Baby_FullName",
            "birth_datetime",
            "Letter_Title",
            "contact_FullName",
            "Letter_Copy_Generated_On",
            "Print",
            "never_print",
            "IP_Class",
            "IP_date",
            "OP_Class",
            "OP_date",
            "LCF_id",
            "data_format"
        };

        /// <summary>
        /// The widths are in relative pixel units given the GRID_COLUMN_PACKING_FACTOR
        /// used to interpred the pixel width while getting the column widths from the resource
        /// </summary>
        public static readonly int[] WIDTHS = new int[]
        { 
            170,
            80,
            160, 
            150, 
            70, 
            95, 
            100, 
            100,
            70,
            100,
            70,
            0,
            60
        };

        /// <summary>
        /// Resolves to {5, 6}, the Print and Never Print columns of this layout.
        /// </summary>
        public static readonly int[] BOOL_INDICES = new int[] { PRINT_INDEX_GRID, NEVER_PRINT_INDEX_GRID };
    }
}
