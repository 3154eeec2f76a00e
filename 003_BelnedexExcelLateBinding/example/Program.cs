/*
 * Drives a workbook round trip through the late-bound wrappers. Each wrapper taken from a parent
 * (book, sheets, sheet, range, font, border) sits in its own using block, so children are disposed
 * before their parents. The first book is saved and disposed before the same path is opened again,
 * so the second half reads what was written to the file rather than the in-memory book.
 */
using System;
using System.IO;

namespace Belnedex.ExcelLateBinding.Example
{
    /// <summary>
    /// Starts Excel (the stand-in in stubs/ where no Excel is installed), writes and formats a few cells,
    /// reads them back, saves the book, opens it again, reads it and quits; prints what it read.
    /// The optional argument names the file to save (default: example-book.xlsx in the temporary folder).
    /// </summary>
    class Program
    {
        static void Main(string[] args)
        {
            // GetFullPath turns a relative argument into an absolute path before it reaches SaveAs
            // and Open, so both calls use the same resolved location.
            string path = Path.GetFullPath(args.Length > 0 ? args[0] : Path.Combine(Path.GetTempPath(), "example-book.xlsx"));

            using (Excel excel = new Excel())
            {
                // Alerts are switched off first so that Excel's confirmation prompts, such as one
                // for overwriting an existing file at path, do not block the run.
                excel.DisplayAlerts = false;
                Console.WriteLine("Excel " + excel.Version);

                using (WorkBooks books = excel.WorkBooks())
                {
                    using (WorkBook book = books.Add())
                    using (WorkSheets sheets = book.WorkSheets())
                    using (WorkSheet sheet = sheets.Item(0))
                    {
                        sheet.Name = "Prices";
                        // Cells takes the row and then the column, counting from 1, so (1, 1) is
                        // A1 and (1, 2) is B1; each Range is disposed right after its single
                        // assignment.
                        using (Range title = sheet.Cells(1, 1)) title.Value = "Item";
                        using (Range title = sheet.Cells(1, 2)) title.Value = "Price";
                        using (Range name = sheet.Cells(2, 1)) name.Value = "Apple";
                        using (Range price = sheet.Cells(2, 2)) price.Value = 120;

                        // Range(1, 1, 1, 2) spans row 1 from column 1 to column 2 (A1:B1), so the
                        // formatting below is applied to both header cells at once.
                        using (Range header = sheet.Range(1, 1, 1, 2))
                        {
                            header.HorizontalAlignment = XlHorizontalAlignment.xlCenter;
                            using (Font font = header.Font()) { font.Size = 14; font.Color = 255; }
                            using (Interior fill = header.Interior()) fill.Color = 0xCCFFFF;
                            // The indexer picks only the bottom edge of the whole A1:B1 range; the
                            // Borders collection and the Border item are separate wrappers and are
                            // disposed in reverse order.
                            using (Borders borders = header.Borders())
                            using (Border bottom = borders[XlBordersIndex.xlEdgeBottom])
                            {
                                bottom.LineStyle = XlLineStyle.xlContinuous;
                                bottom.Weight = XlBorderWeight.xlMedium;
                            }
                        }

                        // Describe reads the formatting back through A1 alone, which carries the
                        // same header format as B1, before the book is saved.
                        Console.WriteLine("written: " + Describe(sheet));
                        book.SaveAs(path);
                        Console.WriteLine("saved as " + path);
                    }

                    // Reopening through the same WorkBooks collection shows whether the values and
                    // the sheet name were persisted in the file.
                    using (WorkBook book = books.Open(path))
                    using (WorkSheets sheets = book.WorkSheets())
                    using (WorkSheet sheet = sheets.Item(0))
                    {
                        Console.WriteLine("opened " + book.Name + ", sheet " + sheet.Name);
                        using (Range a1 = sheet.Cells(1, 1))
                        using (Range b1 = sheet.Cells(1, 2))
                        using (Range a2 = sheet.Cells(2, 1))
                        using (Range b2 = sheet.Cells(2, 2))
                        {
                            Console.WriteLine("read back: " + a1.Value + " | " + b1.Value + " | " + a2.Value + " | " + b2.Value);
                        }
                    }
                }

                // Quit comes before the end of the Excel using block, so the application is told
                // to exit while its wrapper is still alive.
                excel.Quit();
            }
        }

        /// <summary>
        /// Builds one line from A1's value and formatting plus B2's value; the string is built
        /// before any of the wrappers opened here are disposed.
        /// </summary>
        static string Describe(WorkSheet sheet)
        {
            using (Range a1 = sheet.Cells(1, 1))
            using (Range b2 = sheet.Cells(2, 2))
            using (Font font = a1.Font())
            using (Interior fill = a1.Interior())
            using (Borders borders = a1.Borders())
            using (Border bottom = borders[XlBordersIndex.xlEdgeBottom])
            {
                // String concatenation turns each property into text, and a null part prints as
                // empty text.
                return a1.Value + " (size " + font.Size + ", color " + font.Color + ", fill " + fill.Color + ", "
                    + a1.HorizontalAlignment + ", bottom " + bottom.LineStyle + "/" + bottom.Weight + "), "
                    + "B2 = " + b2.Value;
            }
        }
    }
}
