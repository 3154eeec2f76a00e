/*
 * Wraps a late-bound page setup COM object, reading and writing each print setting by name through
 * reflection, so names are resolved only at run time. Text, zoom and fit-to-page settings pass
 * through unchanged. Margins are converted by the two private helpers between millimetres for
 * callers and points for the COM object, and orientation and paper size are mapped to small
 * int-backed enums. The paper size setter first asks the default printer, through
 * System.Drawing.Printing, whether it lists that size. Every member uses the held reference, so
 * none may be called after Dispose has released it and set it to null.
 */
using System;
using System.Reflection;
using System.Drawing.Printing;
using System.Runtime.InteropServices;
namespace Belnedex.ExcelLateBinding
{
	public class PageSetup: IDisposable {
		#region Constructor 
		protected bool _disposed = false;
		/// <summary>
		/// The COM object passed to the constructor; Dispose releases it, so the caller should not
		/// release it separately.
		/// </summary>
		protected object _excelObject = null;
		/// <summary>
		/// Records the last value set through this wrapper; the getter reads the COM object
		/// instead. It starts as false.
		/// </summary>
		protected bool _blackAndWhite = false;

		#endregion
		public PageSetup(object pageSetupObj)
		{
			_excelObject = pageSetupObj;
		}

		#region IDisposable 
		public void Dispose() 
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
		
		/// <summary>
		/// A second call does nothing because _disposed is already true. The COM reference is
		/// released only on the disposing path and only if it really is a COM object. Either way
		/// the field is cleared, so any later property access throws NullReferenceException.
		/// </summary>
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
		#region Helper Functions
		/// <summary>
		/// Divides by 0.35, the inverse of PointsToMMeters, so 10 mm becomes about 28.57 points.
		/// </summary>
		private double MMetersToPoints(double mmetersValue) 
		{
			return (mmetersValue / 0.35);
		}

		/// <summary>
		/// Multiplies by 0.35, so 72 points read back from the COM object become 25.2 mm.
		/// </summary>
		private double PointsToMMeters(double pointsValue)
		{
			return (pointsValue * 0.35);
		}


		#endregion
		
		#region Public Propertes 
		/// <summary>
		/// Each header and footer string is read and written as-is; the getter casts the returned
		/// value straight to string.
		/// </summary>
		public string LeftHeader
		{
			get
			{
				return (string ) _excelObject.GetType().InvokeMember("LeftHeader", 
					BindingFlags.GetProperty,null,_excelObject, null);
			}

			set
			{
				object[] parameters = new object[] {value}; 
				
				_excelObject.GetType().InvokeMember("LeftHeader",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public string CenterHeader
		{
			get
			{
				return (string ) _excelObject.GetType().InvokeMember("CenterHeader", 
					BindingFlags.GetProperty,null,_excelObject, null);
			}

			set
			{
				object[] parameters = new object[] {value }; 
				
				_excelObject.GetType().InvokeMember("CenterHeader",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public string RightHeader
		{
			get
			{
				return (string ) _excelObject.GetType().InvokeMember("RightHeader", 
					BindingFlags.GetProperty,null,_excelObject, null);
			}

			set
			{
				object[] parameters = new object[] {value }; 
				
				_excelObject.GetType().InvokeMember("RightHeader",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public string LeftFooter
		{
			get
			{
				return (string ) _excelObject.GetType().InvokeMember("LeftFooter", 
					BindingFlags.GetProperty,null,_excelObject, null);
			}

			set
			{
				object[] parameters = new object[] {value }; 
				
				_excelObject.GetType().InvokeMember("LeftFooter",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public string CenterFooter
		{
			get
			{
				return (string ) _excelObject.GetType().InvokeMember("CenterFooter", 
					BindingFlags.GetProperty,null,_excelObject, null);
			}

			set
			{
				object[] parameters = new object[] {value }; 
				
				_excelObject.GetType().InvokeMember("CenterFooter",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public string RightFooter
		{
			get
			{
				return (string ) _excelObject.GetType().InvokeMember("RightFooter", 
					BindingFlags.GetProperty,null,_excelObject, null);
			}

			set
			{
				object[] parameters = new object[] {value }; 
				
				_excelObject.GetType().InvokeMember("RightFooter",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		/// <summary>
		/// Margins are in millimetres on this side and in points on the COM side. Setting 20 sends
		/// 20 / 0.35 ≈ 57.14 points, and reading that back gives 57.14 × 0.35 = 20 again. The
		/// getter casts the returned value directly to double, so it relies on the COM property
		/// yielding a boxed double.
		/// </summary>
		public double LeftMargin
		{
			get
			{
				return PointsToMMeters((double)_excelObject.GetType().InvokeMember("LeftMargin", 
					BindingFlags.GetProperty,null,_excelObject, null));
			}

			set
			{
				object[] parameters = new object[] {MMetersToPoints(value) }; 
				
				_excelObject.GetType().InvokeMember("LeftMargin",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public double RightMargin
		{
			get
			{
				return PointsToMMeters((double)_excelObject.GetType().InvokeMember("RightMargin", 
					BindingFlags.GetProperty,null,_excelObject, null));
			}

			set
			{
				object[] parameters = new object[] {MMetersToPoints(value) }; 
				
				_excelObject.GetType().InvokeMember("RightMargin",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public double TopMargin
		{
			get
			{
				return PointsToMMeters((double)_excelObject.GetType().InvokeMember("TopMargin", 
					BindingFlags.GetProperty,null,_excelObject, null));
			}

			set
			{
				object[] parameters = new object[] {MMetersToPoints(value) }; 
				
				_excelObject.GetType().InvokeMember("TopMargin",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public double BottomMargin
		{
			get
			{
				return PointsToMMeters((double)_excelObject.GetType().InvokeMember("BottomMargin", 
					BindingFlags.GetProperty,null,_excelObject, null));
			}

			set
			{
				object[] parameters = new object[] {MMetersToPoints(value) }; 
				
				_excelObject.GetType().InvokeMember("BottomMargin",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public double HeaderMargin
		{
			get
			{
				return PointsToMMeters((double)_excelObject.GetType().InvokeMember("HeaderMargin", 
					BindingFlags.GetProperty,null,_excelObject, null));
			}

			set
			{
				object[] parameters = new object[] {MMetersToPoints(value) }; 
				
				_excelObject.GetType().InvokeMember("HeaderMargin",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public double FooterMargin
		{
			get
			{
				return PointsToMMeters((double)_excelObject.GetType().InvokeMember("FooterMargin", 
					BindingFlags.GetProperty,null,_excelObject, null));
			}

			set
			{
				object[] parameters = new object[] {MMetersToPoints(value) }; 
				
				_excelObject.GetType().InvokeMember("FooterMargin",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		/// <summary>
		/// Passed through as object, so whatever value the COM property accepts or returns is
		/// neither checked nor converted here.
		/// </summary>
		public object Zoom
		{
			get
			{
				return (object ) _excelObject.GetType().InvokeMember("Zoom", 
					BindingFlags.GetProperty,null,_excelObject, null);
			}

			set
			{
				object[] parameters = new object[] {value }; 
				
				_excelObject.GetType().InvokeMember("Zoom",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		/// <summary>
		/// Like Zoom, kept as object with no conversion in either direction.
		/// </summary>
		public object FitToPagesTall
		{
			get
			{
				return (object ) _excelObject.GetType().InvokeMember("FitToPagesTall", 
					BindingFlags.GetProperty,null,_excelObject, null);
			}

			set
			{
				object[] parameters = new object[] {value }; 
				
				_excelObject.GetType().InvokeMember("FitToPagesTall",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public object FitToPagesWide
		{
			get
			{
				return (object ) _excelObject.GetType().InvokeMember("FitToPagesWide", 
					BindingFlags.GetProperty,null,_excelObject, null);
			}

			set
			{
				object[] parameters = new object[] {value }; 
				
				_excelObject.GetType().InvokeMember("FitToPagesWide",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		/// <summary>
		/// The COM value is converted with Convert.ToInt32 and cast to the enum, so 1 reads as
		/// xlPortrait and 2 as xllandscape. Any other number is cast without error and yields a
		/// value outside the named members.
		/// </summary>
		public PageOrientation Orientation
		{
			get
			{
				object orientation = (object)_excelObject.GetType().InvokeMember("Orientation", 
					BindingFlags.GetProperty,null,_excelObject, null);

				return (PageOrientation) Convert.ToInt32(orientation);
			}

			set
			{
				// The enum is sent as its underlying int, since the COM property is set by number.
				object[] parameters = new object[] {Convert.ToInt32(value) }; 
				
				_excelObject.GetType().InvokeMember("Orientation",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		/// <summary>
		/// Read and written as plain strings; the range text is not parsed or checked here.
		/// </summary>
		public string PrintArea
		{
			get
			{
				return (string ) _excelObject.GetType().InvokeMember("PrintArea", 
					BindingFlags.GetProperty,null,_excelObject, null);
			}

			set
			{
				object[] parameters = new object[] {value }; 
				
				_excelObject.GetType().InvokeMember("PrintArea",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		public string PrintTitleRows
		{
			get
			{
				return (string ) _excelObject.GetType().InvokeMember("PrintTitleRows", 
					BindingFlags.GetProperty,null,_excelObject, null);
			}

			set
			{
				object[] parameters = new object[] {value }; 
				
				_excelObject.GetType().InvokeMember("PrintTitleRows",
					BindingFlags.SetProperty,null,_excelObject, parameters);
			}
		}

		/// <summary>
		/// Write-through setter that also records the value locally.
		/// </summary>
		public bool BlackAndWhite
		{
			get
			{
				// Convert.ToBoolean turns whatever boxed value comes back into a bool.
				return Convert.ToBoolean(_excelObject.GetType().InvokeMember("BlackAndWhite", 
					BindingFlags.GetProperty,null,_excelObject, null));
			}

			set
			{
				// Stored before the COM call, so the field keeps the new value even if the set on
				// the COM object throws.
				_blackAndWhite = value;
				object[] parameters = new object[] {value }; 
				
				_excelObject.GetType().InvokeMember("BlackAndWhite",
					BindingFlags.SetProperty,null,_excelObject, parameters);
						
			}
		}

		#endregion

		#region "Paper handling"
		/// <summary>
		/// Builds a PrintDocument to reach the default printer's settings and scans its paper sizes
		/// for one whose RawKind equals the enum's int value, stopping at the first match. Asking
		/// for xlPaperA4 looks for RawKind 9. If the printer lists no sizes, or none with that
		/// kind, the result is false.
		/// </summary>
		private bool IsPaperSizeSupported (PaperSizeEnum paperSizeID) 
		{
			bool ok = false; 
			//use System.Drawing.Printing to check the paper size setting
			System.Drawing.Printing.PrintDocument _pdoc = new PrintDocument();
			foreach (PaperSize paper in _pdoc.PrinterSettings.PaperSizes) 
			{
				if ( paper.RawKind == (int)paperSizeID) 
				{
					ok = true; 
					break;
				} //if
			} // foreach
			return ok; 
		}
		#endregion
		#region Public Properties
		/// <summary>
		/// Read as an int and cast to PaperSizeEnum, so a size outside the six named members still
		/// comes back as an unnamed enum value.
		/// </summary>
		public PaperSizeEnum PaperSize 
		{
			get 
			{
				return (PaperSizeEnum) Convert.ToInt32(_excelObject.GetType().InvokeMember("PaperSize", 
					BindingFlags.GetProperty,null,_excelObject, null));
			}
			set 
			{
				// When the default printer does not list the size, the assignment is dropped
				// without an exception, so callers that must know should read PaperSize back
				// afterwards.
				if (IsPaperSizeSupported(value) ) 
				{ 
					object[] parameters = new object[] {Convert.ToInt32(value) }; 
				
					_excelObject.GetType().InvokeMember("PaperSize",
						BindingFlags.SetProperty,null,_excelObject, parameters);
				} 
			}
		}
		#endregion
		#region Enums
		/// <summary>
		/// Values are the integers the Orientation property sends and receives.
		/// </summary>
		public enum PageOrientation 
		{ 
			xlPortrait = 1,
			xllandscape = 2
		}

		/// <summary>
		/// Each value is both the number sent to the COM PaperSize property and the RawKind
		/// compared in IsPaperSizeSupported.
		/// </summary>
		public enum PaperSizeEnum 
		{
			xlPaperA3 = 8, 
            xlPaperA4 = 9, 
            xlPaperA4small = 10, 
            xlPaperA5 = 11, 
            xlPaperB4 = 12, 
            xlPaperB5 = 13
		}
		#endregion
	}
}
