/*
 * Describes the seven columns of a pending-letter grid as parallel arrays, where position i in
 * DISPLAY_NAMES, MAPPING_NAMES and WIDTHS refers to the same column. The index constants and
 * BOOL_INDICES point into that shared numbering.
 */
using System.Linq;
namespace HiTrack_4_Win_PL.Common.Letters
{
    public class BabyLetterPendingConstants : LetterPendingConstants
    {
        /// <summary>
        /// Position 3 is "Print" in DISPLAY_NAMES and MAPPING_NAMES. If either array is reordered,
        /// these indices must be updated to match.
        /// </summary>
        public const int PRINT_INDEX_GRID = 3;
        public const int NEVER_PRINT_INDEX_GRID = 4;
        public const int LETTER_TITLE_INDEX = 0;
        public const int LETTER_COPY_FILE_ID_INDEX = 5;
        public const int DATA_FORMAT_INDEX = 6;

        public static readonly string[] DISPLAY_NAMES = new string[] 
        { 
            "Letter", 
            "Recipient", 
            "Generated On", 
            "Print", 
            "Never Print", 
            "LCF_id", 
            "Format" 
        };

        public static readonly string[] MAPPING_NAMES = new string[]
        { 
            "Letter_Title",
            "contact_FullName",
            "Letter_Copy_Generated_On",
            "Print",
            "never_print",
            "LCF_id",
            "data_format"
        };

        /// <summary>
        /// The widths are in relative pixel units given the GRID_COLUMN_PACKING_FACTOR
        /// used to interpred the pixel width while getting the column widths from the resource
        /// </summary>
        public static readonly int[] WIDTHS = new int[]
        { 
            230, 
            250, 
            72, 
            70, 
            95, 
            0, 
            60
        };

        /// <summary>
        /// Built from the two index constants above, so it resolves to {3, 4}, the Print and Never
        /// Print columns.
        /// </summary>
        public static readonly int[] BOOL_INDICES = new int[] { PRINT_INDEX_GRID, NEVER_PRINT_INDEX_GRID };

    }
}
