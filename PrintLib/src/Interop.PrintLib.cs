/*
 * Declares managed bindings for a COM printable grid control. PrintCellClass is an imported
 * coclass whose members have no managed bodies, so the runtime routes each call to the COM object,
 * and the MarshalAs attributes decide how values cross: BSTRs, 2- and 4-byte integers, single
 * floats, VARIANTs and interface pointers. __PrintCell_EventProvider treats that object as a
 * connection-point container. Its constructor only stores the container, so Init must run
 * afterwards to look up the event connection point and create the empty m_aEventSinkHelpers list.
 * Dispose runs finalization through reflection and then tells the GC not to finalize the object
 * again.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using stdole;
namespace PrintLib
{
    /// <summary>
    /// With no class interface generated, COM sees this sealed type only through the __PrintCell
    /// interface it implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class __PrintCell_SinkHelper : __PrintCell
    {
        /// <summary>
        /// Public so code outside the helper can read and store it; in the connection-point
        /// protocol a cookie identifies one advise connection.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Setting the field to zero matches the int default, so a fresh helper reads 0 until
        /// something assigns it.
        /// </summary>
        internal __PrintCell_SinkHelper()
        {
            m_dwCookie = 0;
        }
    }
    /// <summary>
    /// Keeps the connection-point state for one COM object: the container comes from the
    /// constructor, while the connection point and sink list are filled in later by Init.
    /// </summary>
    internal sealed class __PrintCell_EventProvider : __PrintCell_Event, IDisposable
    {
        /// <summary>
        /// Assigned only in the constructor; Init calls through it, so a null wrapper passed to the
        /// constructor shows up there as a NullReferenceException.
        /// </summary>
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Stays null until Init runs, and each call to Init replaces it with a new empty list.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until Init stores whatever FindConnectionPoint returned.
        /// </summary>
        private UCOMIConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Depends on the constructor having set m_ConnectionPointContainer; the lookup comes
        /// first, so a failed lookup leaves both the connection point and the list unset.
        /// </summary>
        private void Init()
        {
            // The out parameter overwrites this value; the null start only satisfies definite
            // assignment.
            UCOMIConnectionPoint pCP = null;
            // The Guid constructor requires exactly 16 bytes and throws ArgumentException
            // otherwise; the resulting value names the outgoing interface asked of the container.
            Guid riid = new Guid(new byte[16]
      {
        173,
        188,
        213,
        193,
        136,
        14,
        120,
        69,
        180,
        123,
        223,
        42,
        228,
        59,
        151,
        28
      });
            // riid goes by ref because the interface signature requires it; a failing HRESULT from
            // the container surfaces as an exception, not as a null pCP.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out pCP);
            this.m_ConnectionPoint = pCP;
            // Creating the list after the lookup means an exception above leaves
            // m_aEventSinkHelpers null.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// The cast throws InvalidCastException when the object does not implement the container
        /// interface, while a null argument passes and fails only later in Init.
        /// </summary>
        public __PrintCell_EventProvider(object RCWObject)
        {
            this.m_ConnectionPointContainer = (UCOMIConnectionPointContainer)RCWObject;
        }
        /// <summary>
        /// Runs finalization eagerly instead of leaving it to the garbage collector.
        /// </summary>
        public void Dispose()
        {
            // GetMethod finds Object.Finalize, and Invoke dispatches it virtually on this
            // instance, so the finalizer of the runtime type runs.
            typeof(object).GetMethod("Finalize", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(this, null);
            // Without this the GC would call the finalizer a second time when it collects the
            // object.
            GC.SuppressFinalize(this);
        }
    }
    /// <summary>
    /// The source interface names form a list separated by NUL characters and closed by a double
    /// NUL. Dropping the attribute removes the event mapping for this class.
    /// TypeLibTypeFlags.FControl marks the coclass as a control.
    /// </summary>
    [ComSourceInterfaces("PrintLib.__PrintCell\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("5512AF7B-4FEE-4E70-9BD2-96B1ED44BDC0")]
    [TypeLibType(TypeLibTypeFlags.FControl)]
    [ComImport]
    public class PrintCellClass : _PrintCell, PrintCell, __PrintCell_Event
    {
        /// <summary>
        /// Has no body and is marked SpecialName; it holds vtable slots so the members below line
        /// up with the matching slots of the COM interface.
        /// </summary>
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void _VtblGap7_482();
        /// <summary>
        /// Each DispId must match the identifier the COM type uses for late-bound calls; intSetting
        /// defaults to 1, and the bool result comes back as a VARIANT_BOOL converted by the
        /// marshaler.
        /// </summary>
        [DispId(1610809364)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool PreView([In] short intSetting = 1);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809365)]
        public virtual extern bool Printing();
        /// <summary>
        /// The four margins go across as 4-byte floats, and the 4-byte integer status comes back
        /// unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809367)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetBorder([In][MarshalAs(UnmanagedType.R4)] float sngLeft, [In][MarshalAs(UnmanagedType.R4)] float sngTop, [In][MarshalAs(UnmanagedType.R4)] float sngRight, [In][MarshalAs(UnmanagedType.R4)] float sngBottom);
        /// <summary>
        /// Only strValue is required; omitted arguments fall back to "L", "Arial", size 9, colour 0
        /// and all style flags off.
        /// </summary>
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809368)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetHeader([In][MarshalAs(UnmanagedType.BStr)] string strValue, [In][MarshalAs(UnmanagedType.BStr)] string strTag = "L", [In][MarshalAs(UnmanagedType.BStr)] string Fontname = "Arial", [In][MarshalAs(UnmanagedType.I2)] short FontSize = 9, [In][MarshalAs(UnmanagedType.I4)] int ForeColor = 0, [In] bool FontBold = false, [In] bool FontItalic = false, [In] bool FontUnderline = false, [In] bool FontStrikethru = false);

        /// <summary>
        /// Has the same parameters and defaults as SetHeader, so one argument set works for both.
        /// </summary>
        [DispId(1610809369)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetFooter([In][MarshalAs(UnmanagedType.BStr)] string strValue, [In][MarshalAs(UnmanagedType.BStr)] string strTag = "L", [In][MarshalAs(UnmanagedType.BStr)] string Fontname = "Arial", [In][MarshalAs(UnmanagedType.I2)] short FontSize = 9, [In][MarshalAs(UnmanagedType.I4)] int ForeColor = 0, [In] bool FontBold = false, [In] bool FontItalic = false, [In] bool FontUnderline = false, [In] bool FontStrikethru = false);

        /// <summary>
        /// The three strings are passed as BSTRs, and intLicense defaults to 0 when omitted.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809370)]
        public virtual extern bool Register([In][MarshalAs(UnmanagedType.BStr)] string strName, [In][MarshalAs(UnmanagedType.BStr)] string strUserId, [In][MarshalAs(UnmanagedType.BStr)] string strpassword, [In][MarshalAs(UnmanagedType.I2)] short intLicense = 0);

        /// <summary>
        /// The result is marshaled as a VARIANT, so its runtime type depends on what the COM object
        /// puts in it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(1610809372)]
        public virtual extern object About();
        /// <summary>
        /// SetRows and GetRows use 4-byte integers on both sides, so any int value passes through
        /// with no narrowing.
        /// </summary>
        [DispId(1610809379)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetRows([In][MarshalAs(UnmanagedType.I4)] int lngRows);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809380)]
        public virtual extern int GetRows();
        [DispId(1610809381)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetCols([In][MarshalAs(UnmanagedType.I4)] int lngCols);
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809382)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetCols();
        /// <summary>
        /// Called with no arguments, it inserts one row at row 1 without appending at the end; the
        /// count is a short, so it cannot exceed 32767.
        /// </summary>
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809383)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int InsertRows([In][MarshalAs(UnmanagedType.I4)] int lngCurrentRow = 1, [In][MarshalAs(UnmanagedType.I2)] short intInsertRows = 1, [In] bool blIsAppendEnd = false);
        /// <summary>
        /// Uses the same defaults and short count limit as InsertRows.
        /// </summary>
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809384)]
        public virtual extern int InsertCols([In][MarshalAs(UnmanagedType.I4)] int lngCurrentCol = 1, [In][MarshalAs(UnmanagedType.I2)] short intInsertCols = 1, [In] bool blIsAppendEnd = false);
        /// <summary>
        /// Unlike the insert methods, both the start row and the count are required and both are
        /// 4-byte integers.
        /// </summary>
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809385)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int DeleteRow([In][MarshalAs(UnmanagedType.I4)] int lngFromRow, [In][MarshalAs(UnmanagedType.I4)] int lngDeleteRows);
        [DispId(1610809386)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int DeleteCol([In][MarshalAs(UnmanagedType.I4)] int lngFromCol, [In][MarshalAs(UnmanagedType.I4)] int lngDeleteCols);
        /// <summary>
        /// Heights and widths go across as 4-byte floats, in whatever unit SetUnit or the Unit
        /// property selects on the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809387)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetRowHeight([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.R4)] float sngHeight);
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809388)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetColWidth([In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.R4)] float sngWidth);
        /// <summary>
        /// Returns the value as a 4-byte float.
        /// </summary>
        [DispId(1610809389)]
        [return: MarshalAs(UnmanagedType.R4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern float GetRowHeight([In][MarshalAs(UnmanagedType.I4)] int lngRow);
        [return: MarshalAs(UnmanagedType.R4)]
        [DispId(1610809390)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern float GetColWidth([In][MarshalAs(UnmanagedType.I4)] int lngCol);
        /// <summary>
        /// The alignment argument is Optional with no default value given, so C# callers may leave
        /// it out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809391)]
        public virtual extern int SetCellText([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.BStr)] string strCellText, [In][Optional][MarshalAs(UnmanagedType.I2)] short intCellAlligment);
        /// <summary>
        /// The BSTR result is converted to a managed string.
        /// </summary>
        [DispId(1610809392)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string GetCellText([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol);
        /// <summary>
        /// Same shape as SetCellText, including the optional alignment short.
        /// </summary>
        [DispId(1610809393)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetCellExtraText([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.BStr)] string strCellExtraText, [In][MarshalAs(UnmanagedType.I2), Optional] short intCellAlligment);
        [DispId(1610809394)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string GetCellExtraText([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol);
        /// <summary>
        /// The picture is passed as a COM interface pointer; alignment defaults to 1.
        /// </summary>
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809395)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetCellPicture([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.Interface)] StdPicture udtPicture, [In][MarshalAs(UnmanagedType.I2)] short intAlliment = 1);
        /// <summary>
        /// Takes a path string where SetCellPicture takes a picture object; alignment defaults to
        /// 1.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809396)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetCellPictureFile([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.BStr)] string strPictureFile, [In][MarshalAs(UnmanagedType.I2)] short intAlliment = 1);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809397)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetCellPictureAllignment([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.I2)] short intAlliment);
        [DispId(1610809398)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetCellAllignment([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.I2)] short intAlligment);
        /// <summary>
        /// Returns the alignment as a 2-byte integer, the same width that the Set alignment methods
        /// take.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I2)]
        [DispId(1610809399)]
        public virtual extern short GetCellAllignment([In][MarshalAs(UnmanagedType.I4)] int lngRow, [MarshalAs(UnmanagedType.I4), In] int lngCol);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809400)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetColAllignment([In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.I2)] short intAlligment);
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809401)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetRowAllignment([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I2)] short intAlligment);
        /// <summary>
        /// Colours cross as 4-byte integers here, while the colour properties below use uint with
        /// the OLE_COLOR alias.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809402)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetCellForeColor([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.I4)] int lngColor);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809403)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int GetCellForeColor([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol);
        [DispId(1610809404)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetCellBackColor([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.I4)] int lngColor);
        [DispId(1610809405)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetCellBackColor([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809406)]
        public virtual extern int SetRowForeColor([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngColor);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809407)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetColForeColor([In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.I4)] int lngColor);
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809408)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetRowBackColor([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngColor);
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809409)]
        public virtual extern int SetColBackColor([In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.I4)] int lngColor);
        /// <summary>
        /// Sets several font settings in one call; omitted arguments take the same defaults as
        /// SetHeader.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809410)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetCellFont([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.BStr)] string Fontname = "Arial", [In][MarshalAs(UnmanagedType.I2)] short FontSize = 9, [In][MarshalAs(UnmanagedType.I4)] int ForeColor = 0, [In] bool FontBold = false, [In] bool FontItalic = false, [In] bool FontUnderline = false, [In] bool FontStrikethru = false);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809411)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetCellFontName([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.BStr)] string strFontName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809412)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetCellFontStyle([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.I2)] short intStyle);
        /// <summary>
        /// The range is given by start and end row and column, each a 4-byte integer; UnMergeCell
        /// takes the same four arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809413)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int MergeCells([In][MarshalAs(UnmanagedType.I4)] int lngStartRow, [In][MarshalAs(UnmanagedType.I4)] int lngStartCol, [In][MarshalAs(UnmanagedType.I4)] int lngEndRow, [In][MarshalAs(UnmanagedType.I4)] int lngEndCol);
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809414)]
        public virtual extern int UnMergeCell([In][MarshalAs(UnmanagedType.I4)] int lngStartRow, [In][MarshalAs(UnmanagedType.I4)] int lngStartCol, [In][MarshalAs(UnmanagedType.I4)] int lngEndRow, [In][MarshalAs(UnmanagedType.I4)] int lngEndCol);
        /// <summary>
        /// Returns a VARIANT rather than an int status; style 0, width 1 and colour 0 apply when
        /// omitted.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(1610809415)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object DrawGridLine([In][MarshalAs(UnmanagedType.I4)] int lngStartRow, [In][MarshalAs(UnmanagedType.I4)] int lngStartCol, [In][MarshalAs(UnmanagedType.I4)] int lngEndRow, [In][MarshalAs(UnmanagedType.I4)] int lngEndCol, [MarshalAs(UnmanagedType.I2), In] short intDrawStyle = 0, [MarshalAs(UnmanagedType.I2), In] short intDrawWidth = 1, [MarshalAs(UnmanagedType.I4), In] int lngBoderColor = 0);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809416)]
        public virtual extern int ClearGridLine([In][MarshalAs(UnmanagedType.I4)] int lngStartRow, [In][MarshalAs(UnmanagedType.I4)] int lngStartCol, [In][MarshalAs(UnmanagedType.I4)] int lngEndRow, [In][MarshalAs(UnmanagedType.I4)] int lngEndCol);
        /// <summary>
        /// Border line type defaults to 1, style to 0, width to 1 and colour to 0.
        /// </summary>
        [DispId(1610809417)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int SetCellBoder([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [MarshalAs(UnmanagedType.I2), In] short intBoderLineType = 1, [In][MarshalAs(UnmanagedType.I2)] short intDrawStyle = 0, [In][MarshalAs(UnmanagedType.I2)] short intDrawWidth = 1, [In][MarshalAs(UnmanagedType.I4)] int lngBoderColor = 0);
        /// <summary>
        /// Indexes are 2-byte integers; the Picture and PictureFile pairs differ only in taking an
        /// interface pointer or a path.
        /// </summary>
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809418)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetToolBarPicture([In][MarshalAs(UnmanagedType.I2)] short intIndex, [MarshalAs(UnmanagedType.Interface), In] StdPicture Picture);
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809419)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetToolBarPictureFile([In][MarshalAs(UnmanagedType.I2)] short intIndex, [MarshalAs(UnmanagedType.BStr), In] string strPictureFile);
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809420)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetToolBarEnabled([In][MarshalAs(UnmanagedType.I2)] short intIndex, [In] bool blEnabled);
        /// <summary>
        /// Mirrors the toolbar methods for tabs: picture object, picture file, and enabled flag by
        /// index.
        /// </summary>
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809421)]
        public virtual extern int SetTabPicture([In][MarshalAs(UnmanagedType.I2)] short intIndex, [MarshalAs(UnmanagedType.Interface), In] StdPicture Picture);
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809422)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetTabPictureFile([In][MarshalAs(UnmanagedType.I2)] short intIndex, [In][MarshalAs(UnmanagedType.BStr)] string strPictureFile);
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809423)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetTabEnabled([In][MarshalAs(UnmanagedType.I2)] short intIndex, [In] bool blEnabled);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809425)]
        public virtual extern int SetCellRowHeight([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.R4)] float sngHeight);
        [DispId(1610809426)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetCellFontSize([In][MarshalAs(UnmanagedType.I4)] int lngRow, [In][MarshalAs(UnmanagedType.I4)] int lngCol, [In][MarshalAs(UnmanagedType.I2)] short intSize);
        /// <summary>
        /// Takes no arguments and returns a 4-byte status.
        /// </summary>
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809427)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int Clear();
        /// <summary>
        /// Takes a raw short, while the Unit property uses the intUnit enum.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809428)]
        public virtual extern int SetUnit([In][MarshalAs(UnmanagedType.I2)] short intUnit);
        /// <summary>
        /// Takes a raw short, while the PaperSize property uses the intPaperSize enum.
        /// </summary>
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1610809429)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int SetPaperSize([In][MarshalAs(UnmanagedType.I2)] short intPaperSize);
        /// <summary>
        /// The getter and setter of each property below are separate COM calls under the same
        /// DispId, with no managed backing field.
        /// </summary>
        [DispId(1745027072)]
        public virtual extern bool AlwayShow { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027073)]
        public virtual extern float CellRowHeight { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027074)]
        public virtual extern bool WordWrap { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        /// <summary>
        /// The OLE_COLOR alias records the COM colour type, while managed code sees it as a 32-bit
        /// unsigned value.
        /// </summary>
        [DispId(1745027075)]
        [ComAliasName("stdole.OLE_COLOR")] public virtual extern uint PaperBackColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027076)]
        [ComAliasName("stdole.OLE_COLOR")] public virtual extern uint DefaultBoderColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        /// <summary>
        /// The font is passed as an interface pointer in both directions.
        /// </summary>
        [DispId(1745027077)]
        public virtual extern StdFont DefaultFont { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(1745027078)]
        [ComAliasName("stdole.OLE_COLOR")] public virtual extern uint DefaultBackColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027079)]
        public virtual extern bool ShowLeftHeader { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027080)]
        public virtual extern bool ShowTopHeader { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027081)]
        public virtual extern bool ShowGrid { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027082)]
        public virtual extern bool HeightCenter { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027083)]
        public virtual extern bool WidthCenter { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027084)]
        public virtual extern float DefaultColWidth { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027085)]
        public virtual extern float DefaultRowHeight { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027086)]
        public virtual extern float PaperHeight { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027087)]
        public virtual extern float PaperWidth { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        /// <summary>
        /// The enum travels as its underlying integer, so values outside the named members also
        /// reach the COM object.
        /// </summary>
        [DispId(1745027088)]
        public virtual extern intOrientation Orientation { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027089)]
        public virtual extern intPaperSize PaperSize { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        [DispId(1745027090)]
        public virtual extern intUnit Unit { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
        /// <summary>
        /// Like AlwayShow, a bool property passed through the same get and set pair.
        /// </summary>
        [DispId(1745027091)]
        public virtual extern bool ShowTopHeaderAlway { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)][param: In] set; }
    }
}
