using System;
using System.Linq;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// SeriesCollection object
    /// </summary>
    public class SeriesCollection : IDisposable
    {
        /******************** Protected variables ********************/

        /// <summary>
        /// Check for duplicate calling of Dispose method
        /// </summary>
        protected bool _disposed = false;

        /// <summary>
        /// Excel application object
        /// </summary>
        protected object _excelObject = null;

        /******************** Constructors ********************/

        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="seriesCollectionObj">SeriesCollection object</param>
        public SeriesCollection(object seriesCollectionObj)
        {
            _excelObject = seriesCollectionObj;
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
                        // Runs only on an explicit Dispose; the reference is cleared below on both
                        // paths, so later calls do nothing.
                        if (System.Runtime.InteropServices.Marshal.IsComObject(_excelObject)) System.Runtime.InteropServices.Marshal.ReleaseComObject(_excelObject);
                    }
                }

                _excelObject = null;

                _disposed = true;
            }
        }

        /******************** Properties ********************/

        /// <summary>
        /// Count of Series objects
        /// </summary>
        public int Count
        {
            // A direct unboxing cast, so this throws if the COM call returns any boxed type other
            // than Int32.
            get { return (int)(_excelObject.GetType().InvokeMember("Count", System.Reflection.BindingFlags.GetProperty, null, _excelObject, null)); }
        }

        /// <summary>
        /// Get the specified Series object
        /// </summary>
        /// <param name="index">Index of Series object (Index is one-based)</param>
        /// <returns>Series object</returns>
        public Series Item(int index)
        {
            // Unlike Shapes.Item, the index goes through unchanged, so callers must count from 1
            // here.
            object[] parameters = new object[] { index };
            object seriesObj = _excelObject.GetType().InvokeMember("Item", System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, parameters);

            // Each call returns a new wrapper that owns its COM object, so every returned Series
            // must be disposed by the caller.
            return new Series(seriesObj);
        }

        /// <summary>
        /// Add a new series on the new chart
        /// </summary>
        /// <returns>Created Series object</returns>
        public Series NewSeries()
        {
            object seriesObj = _excelObject.GetType().InvokeMember("NewSeries", System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, null);

            // The caller owns the returned Series and must dispose it to release its COM object.
            return new Series(seriesObj);
        }
    }
}
