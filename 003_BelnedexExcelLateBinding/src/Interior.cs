/*
 * Wraps an Excel Interior COM object and reads or writes its Color, Pattern and PatternColor by
 * late binding, calling InvokeMember with the member name at run time instead of through a typed
 * interop interface. Every property goes straight to the held object, so none may be used after
 * Dispose has cleared it.
 */
using System;
using System.Linq;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Interior Object
    /// </summary>
    public class Interior : IDisposable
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
        /// <param name="interiorObj">Interior Object</param>
        public Interior(object interiorObj)
        {
            _excelObject = interiorObj;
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
            // The flag makes repeated Dispose calls do nothing, so the COM reference is released
            // at most once.
            if (_disposed == false)
            {
                if (disposing == true)
                {
                    if (_excelObject != null)
                    {
                        // The IsComObject check stops ReleaseComObject from throwing
                        // ArgumentException when the constructor was given a plain .NET object.
                        if (System.Runtime.InteropServices.Marshal.IsComObject(_excelObject)) System.Runtime.InteropServices.Marshal.ReleaseComObject(_excelObject);
                    }
                }

                // The reference is dropped even when disposing is false, though no COM release
                // happens on that path.
                _excelObject = null;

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
        /// Color
        /// </summary>
        public object Color
        {
            get { return _excelObject.GetType().InvokeMember("Color", System.Reflection.BindingFlags.GetProperty, null, _excelObject, null); }
            // InvokeMember with SetProperty takes the new value as the only element of an argument
            // array.
            set { object[] parameters = new object[] { value }; _excelObject.GetType().InvokeMember("Color", System.Reflection.BindingFlags.SetProperty, null, _excelObject, parameters); }
        }

        /// <summary>
        /// Pattern
        /// </summary>
        public XlMaskStyle Pattern
        {
            // Convert.ToInt32 accepts whatever boxed numeric type the getter returns before the
            // enum cast. For example, -4142 becomes xlPatternNone, and a number with no matching
            // member still casts without error.
            get { return (XlMaskStyle)(Convert.ToInt32(_excelObject.GetType().InvokeMember("Pattern", System.Reflection.BindingFlags.GetProperty, null, _excelObject, null))); }
            // The enum is boxed as its own type and handed to the COM setter unchanged.
            set { object[] parameters = new object[] { value }; _excelObject.GetType().InvokeMember("Pattern", System.Reflection.BindingFlags.SetProperty, null, _excelObject, parameters); }
        }

        /// <summary>
        /// PatternColor
        /// </summary>
        public object PatternColor
        {
            get { return _excelObject.GetType().InvokeMember("PatternColor", System.Reflection.BindingFlags.GetProperty, null, _excelObject, null); }
            set { object[] parameters = new object[] { value }; _excelObject.GetType().InvokeMember("PatternColor", System.Reflection.BindingFlags.SetProperty, null, _excelObject, parameters); }
        }
    }
}
