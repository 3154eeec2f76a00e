/*
 * Wraps a late-bound chart title COM object: Characters() reads its Characters property by name
 * through reflection and hands the result to a new Characters wrapper, and Dispose releases the
 * held reference once.
 */
using System;
using System.Reflection; 
using System.Runtime.InteropServices;
namespace Belnedex.ExcelLateBinding
{
	public class ChartTitle: IDisposable {
		
		protected bool _disposed = false;
		protected object _excelObject = null;

		#region Constructor 

		public ChartTitle(object chartTitleObj)
		{
			_excelObject = chartTitleObj; 
		}
		#endregion

		#region IDisposable 
		public void Dispose() 
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
		
		protected virtual void Dispose(bool disposing)
		{
			if (!_disposed) 
			{ 
				if (disposing)
				{ 
					if (_excelObject != null) 
					{ 
						if (Marshal.IsComObject(_excelObject)) Marshal.ReleaseComObject(_excelObject);  
					} 
				} 
				_excelObject = null;
				_disposed = true; 
			} 
		}
		#endregion
		/// <summary>
		/// Each call queries the COM object again, so two calls give two separate Characters
		/// wrappers.
		/// </summary>
		public Characters Characters() 
		{
			object _characters =  _excelObject.GetType().InvokeMember("Characters", 
				BindingFlags.GetProperty,null,_excelObject, null);

			return new Characters(_characters) ; 
		}
	}
}
