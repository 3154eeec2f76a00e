using System;
using System.Linq;
using System.Drawing;
using System.IO;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Shapes object
    /// </summary>
    public class Shapes : IDisposable
    {
        /******************** Protected variables ********************/

        /// <summary>
        /// Check for duplicate calling of Dispose method
        /// </summary>
        protected bool _disposed = false;

        /// <summary>
        /// WorkSheet object
        /// </summary>
        protected WorkSheet _workSheet = null;

        /// <summary>
        /// Excel application object
        /// </summary>
        protected object _excelObject = null;

        /******************** Constructors ********************/

        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="workSheet">WorkSheet object</param>
        /// <param name="shapesObj">Shapes object</param>
        public Shapes(WorkSheet workSheet, object shapesObj)
        {
            // The sheet is kept only to measure cell ranges for the cell-based AddPicture; this
            // class never releases it.
            _workSheet = workSheet;
            _excelObject = shapesObj;
        }

        /******************** Destructors ********************/
        /// <summary>
        /// Dispose
        /// </summary>
        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Dispose method
        /// </summary>
        /// <param name="disposing">true if explicitly called, false if called from finalizer</param>
        protected virtual void Dispose(bool disposing)
        {
            if (_disposed == false)
            {
                if (disposing == true)
                {
                    if (_excelObject != null)
                    {
                        // Only the Shapes COM object is released; the sheet reference is just
                        // dropped below.
                        if (System.Runtime.InteropServices.Marshal.IsComObject(_excelObject)) System.Runtime.InteropServices.Marshal.ReleaseComObject(_excelObject);
                    }
                }

                _excelObject = null;

                _workSheet = null;

                _disposed = true;
            }
        }

        /******************** Properties ********************/

        /// <summary>
        /// Excel COM object
        /// </summary>
        public object ExcelObject
        {
            get { return _excelObject; }
        }

        /// <summary>
        /// Count of Shape objects
        /// </summary>
        public int Count
        {
            // A direct unboxing cast, so this throws if the COM call returns any boxed type other
            // than Int32.
            get { return (int)(_excelObject.GetType().InvokeMember("Count", System.Reflection.BindingFlags.GetProperty, null, _excelObject, null)); }
        }

        /// <summary>
        /// Get the specified Shape object
        /// </summary>
        /// <param name="index">Index of Shape object (Index is zero-based)</param>
        /// <returns>Shape object</returns>
        public Shape Item(int index)
        {
            // Callers pass a zero-based index, while the COM collection counts from 1; index 0
            // asks for item 1.
            object[] parameters = new object[] { index + 1 };
            object itemObj = _excelObject.GetType().InvokeMember("Item", System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, parameters);

            return new Shape(itemObj);
        }

        /// <summary>
        /// AddPicture with AspectRatio specified
        /// </summary>
        /// <param name="image">Image to insert</param>
        /// <param name="rowIndex1">Top-left cell of inserted image row index (1-)</param>
        /// <param name="columnIndex1">Top-left cell of inserted image column index (1-)</param>
        /// <param name="rowIndex2">Bottom-right cell of inserted image row index (1-)</param>
        /// <param name="columnIndex2">Bottom-right cell of inserted image column index (1-)</param>
        /// <param name="keepAspect">true if the image keep aspect ratio</param>
        /// <returns>Inserted Shape object</returns>
        public Shape AddPicture(Image image, int rowIndex1, int columnIndex1, int rowIndex2, int columnIndex2, bool keepAspect)
        {
            // The default temporary file format is bitmap; use the overload with an ImageFormat
            // for a smaller or lossy file.
            return AddPicture(image, rowIndex1, columnIndex1, rowIndex2, columnIndex2, keepAspect, System.Drawing.Imaging.ImageFormat.Bmp);
        }

        /// <summary>
        /// AddPicture with AspectRatio specified
        /// </summary>
        /// <param name="image">Image to insert</param>
        /// <param name="rowIndex1">Top-left cell of inserted image row index (1-)</param>
        /// <param name="columnIndex1">Top-left cell of inserted image column index (1-)</param>
        /// <param name="rowIndex2">Bottom-right cell of inserted image row index (1-)</param>
        /// <param name="columnIndex2">Bottom-right cell of inserted image column index (1-)</param>
        /// <param name="keepAspect">true if the image keep aspect ratio</param>
        /// <param name="imageFormat">Format of the temporary image file</param>
        /// <returns>Inserted Shape object</returns>
        public Shape AddPicture(Image image, int rowIndex1, int columnIndex1, int rowIndex2, int columnIndex2, bool keepAspect, System.Drawing.Imaging.ImageFormat imageFormat)
        {
            float left = 0f;
            float top = 0f;
            float width = 0f;
            float height = 0f;

            // Get cell range for top-left cell
            if ((rowIndex1 > 1) || (columnIndex1 > 1))
            {
                // Every conditional here yields 1, so the block always starts at cell (1,1) and
                // ends just before the target cell. Its width is the offset of the target's left
                // edge and its height is the offset of its top edge.
                using (Range anchor = _workSheet.Range((rowIndex1 > 1 ? 1 : 1), (columnIndex1 > 1 ? 1 : 1),
                                                        (rowIndex1 > 1 ? rowIndex1 - 1 : 1), (columnIndex1 > 1 ? columnIndex1 - 1 : 1)))
                {
                    // A start in column 1 keeps left at 0, because the block then spans column 1,
                    // and its width would wrongly push the picture right; rows work the same way.
                    if (columnIndex1 > 1) left = anchor.Width;
                    if (rowIndex1 > 1) top = anchor.Height;
                }
            }

            // The target range includes both corner cells, so width and height cover the whole
            // area.
            using (Range range = _workSheet.Range(rowIndex1, columnIndex1, rowIndex2, columnIndex2))
            {
                width = (float)range.Width;
                height = (float)range.Height;

                if (keepAspect == true)
                {
                    float w = width;
                    float h = height;
                    // Height over width. A 200x100 image gives 0.5; a zero-width image gives an
                    // infinite or undefined ratio.
                    float imageAspect = (float)image.Height / (float)image.Width;
                    float cellAspect = h / w;
                    // A wider image than the area fills the full width and is centered vertically.
                    // Example: a 100x100 area with aspect 0.5 gives height 50 and adds 25 to top.
                    if (imageAspect <= cellAspect)
                    {
                        height = w * imageAspect;

                        top = top + (h - height) / 2F;
                    }
                    else
                    {
                        // A taller image fills the full height and is centered horizontally.
                        // Example: a 100x100 area with aspect 2 gives width 50 and adds 25 to
                        // left.
                        width = h / imageAspect;

                        left = left + (w - width) / 2F;
                    }
                }
            }

            return AddPicture(image, left, top, width, height, imageFormat);
        }

        /// <summary>
        /// AddPicture
        /// </summary>
        /// <param name="image">Image object to add as new image shape</param>
        /// <param name="top">Top position</param>
        /// <param name="left">Left position</param>
        /// <param name="width">Width</param>
        /// <param name="height">Height</param>
        /// <param name="imageFormat">Format of the temporary image file</param>
        /// <returns></returns>
        public Shape AddPicture(Image image, float left, float top, float width, float height, System.Drawing.Imaging.ImageFormat imageFormat)
        {
            Shape retShape = null;

            // Create temporary image file
            string tempFile = System.IO.Path.GetTempFileName();
            try
            {
                // Any failure while saving or inserting is swallowed, and the method then returns
                // null instead of throwing.
                image.Save(tempFile, imageFormat);
                retShape = AddPicture(tempFile, left, top, width, height);
            }
            catch
            {
            }

            try
            {
                // Deletion runs whether or not the insert succeeded, and a failed delete is
                // ignored, so the temporary file may be left behind.
                File.Delete(tempFile);
            }
            catch { }

            return retShape;
        }

        /// <summary>
        /// AddPicture
        /// </summary>
        /// <param name="filePath">Image file path name</param>
        /// <param name="top">Top position</param>
        /// <param name="left">Left position</param>
        /// <param name="width">Width</param>
        /// <param name="height">Height</param>
        /// <returns></returns>
        public Shape AddPicture(string filePath, float left, float top, float width, float height)
        {
            // Passes LinkToFile false and SaveWithDocument true, so the picture is stored in the
            // workbook and the file may be deleted right after. These are sent as short tri-state
            // values, where true is -1.
            object[] parameters = new object[] { filePath, (short)XlTriState.xlFalse, (short)XlTriState.xlTrue, left, top, width, height };
            object retObj = _excelObject.GetType().InvokeMember("AddPicture", System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, parameters);

            return new Shape(retObj);
        }
    }
}
