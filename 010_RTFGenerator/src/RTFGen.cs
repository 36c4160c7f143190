using System;
using System.Text;

namespace RTFGenerator
{
	public class RTFGen
	{
		private const int TWIPS_PER_INCH = 1440;
		private const string MARGIN_INSERTAFTER_TAG = "\\ansi";
		public RTFGen()
		{
			rtfText = new StringBuilder(1024);
		}

		public RTFGen(int size)
		{
			// A negative capacity would throw, so it falls back to the default of 1024.
			if (size<0) size = 1024;
			
			try
			{
				rtfText = new StringBuilder(size);
			}
			catch(OutOfMemoryException)
			{
				rtfText = new StringBuilder(1024);
			}
		}


		/// <summary>
		/// Font numbers follow array order, so fonts[0] becomes \f0; setFont() numbers refer to
		/// these positions.
		/// </summary>
		public void  createFontTable(string[] fonts)
		{
			rtfText.Append("{\\fonttbl ");
			for (int i=0; i<fonts.Length; i++)
			{
				rtfText.Append("{\\f");
				rtfText.Append(i);
				rtfText.Append(" ");
				rtfText.Append(fonts[i]);
				rtfText.Append("}");
			}
			//close the font table
			rtfText.Append("} ");
		}

		/// <summary>
		/// Returns the object for StringBuilder rtfText.
		/// </summary>
		/// <returns>StringBuilder</returns>
		public StringBuilder getRtfText()
		{
			return rtfText;
		}

		/// <summary>
		/// Creates a new paragraph. The paragraph can
		/// have different alignment, indentation, and font
		/// settings.
		/// </summary>
		public void  startParagraph()
		{
			rtfText.Append("{\\par ");
		}

		/// <summary>
		/// Terminates the current paragraph. After a
		/// paragraph ends, a new paragraph can be started
		/// with a startParagraph() call.
		/// 
		/// Note: endParagraph() calls reset the paragraph
		/// state.
		/// </summary>
		public void  endParagraph()
		{
			// \pard after the closing brace resets paragraph formatting such as alignment and
			// indents for the next paragraph.
			rtfText.Append("}\\pard ");
		}

		/// <summary>
		/// Turns on bold for the text following this
		/// call. Bold is turned off on an endBold() call.
		/// </summary>
		public void  startBold()
		{
			rtfText.Append("\\b ");
		}

		/// <summary>
		/// Turns off a startBold() call.
		/// </summary>
		public void  endBold()
		{
			//turn off the bold tag
			rtfText.Append("\\b0");
		}

		/// <summary>
		/// Sets the font to a number (0-255) that is
		/// defined earlier in a font table (createFontTable).
		/// Fonts must be defined in a font table first,
		/// and then this function works to set fonts.
		/// </summary>
		public void  setFont(int fontNum)
		{
			// Negative numbers fall back to font 0; numbers past the table end are written
			// unchanged.
			if (fontNum < 0)
				fontNum = 0;
			rtfText.Append("\\f");
			rtfText.Append(fontNum);
			rtfText.Append(" ");
		}

		/// <summary>
		/// Sets the font for the current paragraph to
		/// the input size. Fonts are constrained to be
		/// multiples of 2.
		/// 
		/// NOTE: Font size is reset at the end of a
		///       paragraph.
		/// </summary>
		public void  setFontSize(int fontPt)
		{
			// RTF \fs counts half-points, so the point size is doubled; a negative size is made
			// positive, e.g. -12 and 12 both write \fs24.
			if (fontPt < 0)
				fontPt *= - 2;
			else
				fontPt *= 2;
			
			rtfText.Append("\\fs");
			rtfText.Append(fontPt);
			rtfText.Append(" ");
		}

		/// <summary>
		/// Sets the text alignment, can be left, right,
		/// centered, or justified.
		/// 
		/// NOTE: Alignment is reset at the end of a
		///       paragraph.
		/// </summary>
		public void  setTextAlignment(Alignment ta)
		{
			rtfText.Append("\\q");
			switch (ta)
			{
				
				case Alignment.left:  rtfText.Append("l ");
					break;
				
				case Alignment.right:  rtfText.Append("r ");
					break;
				
				case Alignment.justified:  rtfText.Append("j ");
					break;
				
				case Alignment.centered:  rtfText.Append("c ");
					break;
				}
		}

		/// <summary>
		/// Sets the space before the current paragraph to
		/// the specified spacing.
		/// </summary>
		public void  setSpaceBefore(int numSpaces)
		{
			// Spacing is written as the \sb value in twips, not as lines; negatives become 0.
			if (numSpaces < 0)
				numSpaces = 0;
			
			rtfText.Append("\\sb");
			rtfText.Append(numSpaces);
			rtfText.Append(" ");
		}

		public void  addLine(int numLines)
		{
			for (int i = 0; i < numLines; i++)
				rtfText.Append("\\line ");
		}

		public void  addText(string text)
		{
			// Text is appended as is, so backslashes and braces in it are read as RTF control
			// words and groups.
			rtfText.Append(text);
		}

		public void  setIndent(int numTabs)
		{
			// Writes a literal tab character plus a space per step, not an RTF indent.
			for (int i = 0; i < numTabs; i++)
				rtfText.Append("\t ");
		}

		/// <summary> Returns the page margin insertion string for margins given in twips.
		/// </summary>
		public string getPageMarginInsertString(short left_margin_twips, short top_margin_twips, short right_margin_twips, short bottom_margin_twips)
		{
			return " \\margl" + left_margin_twips.ToString()+" \\margr"+right_margin_twips.ToString()+" \\margt"+top_margin_twips.ToString()+" \\margb"+bottom_margin_twips.ToString();
		}

		/// <summary> Returns the page margin insertion string for margins given in inches, 1 inch being 1440 twips.
		/// </summary>
		public string getPageMarginInsertString(float left_margin_inches, float top_margin_inches, float right_margin_inches, float bottom_margin_inches)
		{
			// Inches are converted to twips and cast to short, so values past about 22.75 inches
			// (32767 / 1440) overflow; 1.25 inches gives 1800.
			short left_margin_twips = (short) System.Math.Round((double) (TWIPS_PER_INCH * left_margin_inches));
			short top_margin_twips = (short) System.Math.Round((double) (TWIPS_PER_INCH * top_margin_inches));
			
			short right_margin_twips = (short) System.Math.Round((double) (TWIPS_PER_INCH * right_margin_inches));
			short bottom_margin_twips = (short) System.Math.Round((double) (TWIPS_PER_INCH * bottom_margin_inches));
			return getPageMarginInsertString(left_margin_twips, top_margin_twips,right_margin_twips, bottom_margin_twips);
		}

		/// <summary> Sets the page margins in inches by inserting them after the
		/// "\ansi" tag. Has no effect if margins have already been set.
		/// </summary>
		public void  setPageMargins(float left_margin_inches, float top_margin_inches, float right_margin_inches, float bottom_margin_inches)
		{
			// The margin words are searched for anywhere in the text, so a "\margl" typed into
			// document text also blocks this call; position 0 is never a match because the text
			// starts with "{\rtf1".
			if (rtfText.ToString().IndexOf("\\margl") > 0)
				return ;
			else
			{
				int index=0;
				// Must run after startRTF(); if "\ansi" is absent IndexOf gives -1 and the insert
				// lands at index 4 instead of after the tag.
				index=rtfText.ToString().IndexOf(MARGIN_INSERTAFTER_TAG) ; 
				index += MARGIN_INSERTAFTER_TAG.Length;  //TO HAVE THE margin inserted after    "RTFGen.MARGIN_INSERTAFTER_TAG" + margin insertion string
				rtfText.Insert ( index ,getPageMarginInsertString(left_margin_inches, top_margin_inches, right_margin_inches, bottom_margin_inches));
			}
		}


		/// <summary> 
		/// This function returns the tag "RTFGen.MARGIN_INSERTAFTER_TAG" for Margin insertion.
		/// The margin should be inserted just after this tag.
		/// Returns STRING "\\ansi"
		/// </summary>
		public string Mergin_Insert_after_tag()
		{
			return MARGIN_INSERTAFTER_TAG;
		}

		/// <summary>
		/// Starts an RTF documents. This must be called at
		/// the start of all RTF documents.
		/// </summary>
		public void  startRTF()
		{
			rtfText.Append("{\\rtf1 \\ansi ");
		}

		/// <summary>
		/// Ends an RTF documents. This must be called at
		/// the end of all RTF documents.
		/// </summary>
		public void  endRTF()
		{
			rtfText.Append("}");
		}

		public override string ToString()
		{
			return rtfText.ToString();
		}

		//-- public enums
		public enum Alignment{left, right, justified, centered};

		//-- Table Class --//
		public class Table
		{
			private StringBuilder _tbl;
			private int _left;
			private int _cellWidth;
			private int _cellsPerRow;
			private Alignment _tAlignment;
			private Alignment _cAlignment;

			/// <summary>
			/// This constructor leaves _cAlignment at its default, which is Alignment.left.
			/// </summary>
			public Table(StringBuilder rtf)
			{
				_tAlignment = Alignment.left;
				_left = 0;
				_cellWidth = 360;
				_cellsPerRow = 1;
				// The table writes straight into the caller's builder, so table text is
				// interleaved with whatever else is appended there.
				_tbl = rtf;
			}

			public Table(StringBuilder rtf, Alignment ta, Alignment ca, double tblLeftEdge, int cellsPerRow, double cellWidth)
			{
				_tAlignment = ta;
				_cAlignment = ca;
				// Inches become twips with truncation, not rounding: 1.5 inches gives 2160 and
				// 0.0001 inches gives 0.
				_left = (int) (tblLeftEdge * TWIPS_PER_INCH);
				_cellWidth = (int) (cellWidth * TWIPS_PER_INCH);
				_cellsPerRow = cellsPerRow;
				_tbl = rtf;
			}

			/// <summary>
			/// Writes the row definition only; the cells added afterwards must match _cellsPerRow,
			/// and the definition is written once, not per row.
			/// </summary>
			public void  startTable(bool borderVisible)
			{
				_tbl.Append("\\par \\trowd \\trq");
				_tbl.Append(getAlignment(_tAlignment));
				_tbl.Append("\\trleft");
				_tbl.Append(_left);
				
				//create left edge view
				for (int i = 1; i <= _cellsPerRow; i++)
				{
					if (borderVisible)
                        _tbl.Append(" \\clbrdrt\\brdrs\\brdrw10 \\clbrdrl\\brdrs\\brdrw10 \\clbrdrb\\brdrs\\brdrw10 \\clbrdrr\\brdrs\\brdrw10 ");
					
					//create edge divisions
					//cellwidth maybe larger than expected because 1440 twips/inch
					_tbl.Append("\\cellx");
					// Cell borders are right edges measured from the margin, so the edge of cell i
					// is i times the width; with 1 inch cells the third edge is 4320.
					_tbl.Append(_cellWidth * i);
				}
			}

			private string getAlignment(Alignment a)
			{
				switch (a)
				{
					
					case Alignment.left:  return "l ";
					
					
					case Alignment.right:  return "r ";
					
					
					case Alignment.justified:  return "j ";
					
					
					case Alignment.centered:  return "c ";
						
					default:  return " ";
					
				}
			}

			public void  endTable()
			{
				_tbl.Append("\\pard");
			}

			public void  endRow()
			{
				_tbl.Append("\\row");
			}

			public void  addCell(string txt)
			{
				addCell(txt, _cAlignment);
			}

			public void  addCell(string txt, Alignment a)
			{
				_tbl.Append("\\intbl ");
				_tbl.Append("\\q");
				_tbl.Append(getAlignment(a));
				_tbl.Append(" {");
				_tbl.Append(txt);
				_tbl.Append("} \\cell");
			}

			public override string ToString()
			{
				return _tbl.ToString();
			}
		} // end Class TABLE

		#region Nested Table Class
		// public class for dealing with nested tables
		public class Column
		{
			public int id;
			public int width;
			public Alignment alignment;
			
			//constructor
			public Column(int i, int w, Alignment a)
			{
				id = i;
				width = w;
				alignment = a;
			}
		}

		public class NestedTables
		{
			//default constructor
			public NestedTables()
			{
				// This constructor leaves the column array null, so SetColumn() and the
				// column-summing methods need the other constructor.
				_tbl = new StringBuilder("");
			}

			/// <summary>
			/// Every column from 0 to noOfCols - 1 must be set through SetColumn() before
			/// EndAllNestedTables() or AddEmptyRow(), which read all of them.
			/// </summary>
			public NestedTables(int noOfCols)
			{
				_tbl = new StringBuilder("");
				_cols = noOfCols;
				_colsA = new Column[_cols];
			}

			public void  SetColumn(int id, int width, Alignment a)
			{
				// id indexes the array directly and must be below the column count given to the
				// constructor.
				_colsA[id] = new Column(id, width, a);
			}

			public void  AddCellToSingleColumnTable(int col, string data)
			{
				// table 2 cell 1
				_tbl.Append("\\intbl\\itap2");
				_tbl.Append(" {\\q");
				_tbl.Append(getAlignment(_colsA[col].alignment));
				_tbl.Append(data);
				_tbl.Append("\\nestcell");
				_tbl.Append("}");
				// end row table + init another row
				_tbl.Append("\\intbl\\itap2");
				_tbl.Append(" {");
				_tbl.Append("\\trowd ");
				_tbl.Append("\\cellx");
				_tbl.Append(_colsA[col].width);
				_tbl.Append("\\nestrow");
				_tbl.Append("}");
			}

			/// <summary>
			/// _data must have at least as many entries as _nestedCols; widths add up to the
			/// running right edges, e.g. widths 1000 and 500 give edges 1000 and 1500.
			/// </summary>
			public void  AddCellToMultiColumnTable(Column[] _nestedCols, string[] _data)
			{
				int count = 0;
				
				// table 2 row 1 cells 1-n	
				_tbl.Append("\\intbl\\itap2 {");
				for (int i = 0; i < _nestedCols.Length; i++)
				{
					// cells 1-n for row 1 table 2
					_tbl.Append("\\q");
					_tbl.Append(getAlignment(_nestedCols[i].alignment));
					_tbl.Append(_data[i]);
					_tbl.Append("\\nestcell ");
				}
				_tbl.Append("}");
				// end row table 2
				// row 1
				_tbl.Append("\\intbl\\itap2");
				_tbl.Append(" {");
				_tbl.Append("\\trowd");
				for (int i = 0; i < _nestedCols.Length; i++)
				{
					_tbl.Append(" \\cellx");
					count += _nestedCols[i].width;
					_tbl.Append(count);       
				}
				_tbl.Append("\\nestrow");
				_tbl.Append("}");
			}

			public void  EndThisNestedTable()
			{
				// wrap up in cell view
				_tbl.Append("\\intbl{\\cell}");
			}

			public void  EndAllNestedTables()
			{
				int count = 0;
				_tbl.Append("\\intbl{\\trowd");
				for (int i = 0; i < _cols; i++)
				{
					_tbl.Append(" \\cellx");
					count += _colsA[i].width;
					_tbl.Append(count);
				}
				_tbl.Append(" \\row}\\pard");
			}

			public void  AddEmptyRow()
			{
				int count = 0;
				_tbl.Append("\\intbl{\\cell");
				// Gives one cell whose right edge is the total width of all columns.
				_tbl.Append(" \\cellx");
				for (int i = 0; i < _cols; i++)
					count += _colsA[i].width;
				_tbl.Append(count);
				_tbl.Append(" \\row}");
			}

			public void  AddEmptyParagraph()
			{
				_tbl.Append("\\par\\pard");
			}

			// private functions
			/*******************
			* General Utilities
			********************/
			private string getAlignment(Alignment a)
			{
				switch (a)
				{
					case Alignment.left: return "l ";
					case Alignment.right: return "r ";
					case Alignment.justified: return "j ";
					case Alignment.centered: return "c ";
					default: return " ";
				}
			}

			public void  Clear()
			{
				// Empties the builder but keeps the column settings.
				_tbl.Remove(0, _tbl.Length);
			}

			public override string ToString()
			{
				return _tbl.ToString();
			}

			private StringBuilder _tbl;
			private int _cols;
			private Column[] _colsA;
		} // End NestedTables Class
		#endregion
		private StringBuilder rtfText;
	}
}
