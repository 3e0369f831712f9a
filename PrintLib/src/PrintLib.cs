/*
 * Declares the managed COM binding for a grid-based print control. The dual interface _PrintCell
 * carries the calls that size the grid, fill and format cells, draw lines and borders, set page,
 * header and footer options, and run preview or printing. PrintCell joins _PrintCell with the
 * event interface __PrintCell_Event and names PrintCellClass as its coclass, so client code can
 * work through PrintCell alone. The runtime reaches the control through vtable slots in the order
 * members are declared here, or through the DispIds when bound late, so member order and DispId
 * values form the contract with the control. The enums supply the integer codes that several
 * parameters and properties carry.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace PrintLib
{
    /// <summary>
    /// With no InterfaceType attribute the runtime treats this interface as dual, so its first
    /// vtable slots belong to IUnknown and IDispatch and the members below follow them. No method
    /// carries PreserveSig, so each call checks the HRESULT, throws a COMException on failure, and
    /// returns the declared type as the call's result; the int results are values the control
    /// reports, not COM failure codes.
    /// </summary>
    [ComImport, Guid("9C7D7823-849B-46D1-993F-3FDCBD083B32"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _PrintCell
    {
        /// <summary>
        /// Placeholder that fills vtable slots this binding does not call, so PreView and each
        /// later member land on the slot the control expects; deleting it, or adding or moving a
        /// member, shifts later calls onto the wrong functions.
        /// </summary>
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void _VtblGap7_482();
        /// <summary>
        /// Omitting the argument makes the caller send 1, because the default is compiled into the
        /// calling code; the bool result crosses as a VARIANT_BOOL that the runtime turns into true
        /// or false.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809364)]
        bool PreView([In] short intSetting = 1);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809365)]
        bool Printing();
        /// <summary>
        /// All four margins share the float type, so passing them out of left, top, right, bottom
        /// order still compiles.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809367)]
        int SetBorder([In] float sngLeft, [In] float sngTop, [In] float sngRight, [In] float sngBottom);
        /// <summary>
        /// SetHeader("Page") sends "L", "Arial", 9, 0 and four false flags for the omitted
        /// arguments; these defaults are compiled into each caller, so editing one here changes
        /// only callers rebuilt against it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809368)]
        int SetHeader([In, MarshalAs(UnmanagedType.BStr)] string strValue, [In, MarshalAs(UnmanagedType.BStr)] string strTag = "L", [In, MarshalAs(UnmanagedType.BStr)] string Fontname = "Arial", [In] short FontSize = 9, [In] int ForeColor = 0, [In] bool FontBold = false, [In] bool FontItalic = false, [In] bool FontUnderline = false, [In] bool FontStrikethru = false);
        /// <summary>
        /// Same argument list and defaults as SetHeader, so a footer call differs from a header
        /// call only in the method name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809369)]
        int SetFooter([In, MarshalAs(UnmanagedType.BStr)] string strValue, [In, MarshalAs(UnmanagedType.BStr)] string strTag = "L", [In, MarshalAs(UnmanagedType.BStr)] string Fontname = "Arial", [In] short FontSize = 9, [In] int ForeColor = 0, [In] bool FontBold = false, [In] bool FontItalic = false, [In] bool FontUnderline = false, [In] bool FontStrikethru = false);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809370)]
        bool Register([In, MarshalAs(UnmanagedType.BStr)] string strName, [In, MarshalAs(UnmanagedType.BStr)] string strUserId, [In, MarshalAs(UnmanagedType.BStr)] string strpassword, [In] short intLicense = 0);
        /// <summary>
        /// UnmanagedType.Struct on an object return means the control hands back a VARIANT, so the
        /// .NET type of the result depends on what the control puts in it and callers must test or
        /// cast it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809372)][return: MarshalAs(UnmanagedType.Struct)]
        object About();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809379)]
        int SetRows([In] int lngRows);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809380)]
        int GetRows();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809381)]
        int SetCols([In] int lngCols);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809382)]
        int GetCols();
        /// <summary>
        /// InsertRows() with no arguments sends (1, 1, false); intInsertRows is a short, so a
        /// single call can ask for at most 32767 rows.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809383)]
        int InsertRows([In] int lngCurrentRow = 1, [In] short intInsertRows = 1, [In] bool blIsAppendEnd = false);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809384)]
        int InsertCols([In] int lngCurrentCol = 1, [In] short intInsertCols = 1, [In] bool blIsAppendEnd = false);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809385)]
        int DeleteRow([In] int lngFromRow, [In] int lngDeleteRows);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809386)]
        int DeleteCol([In] int lngFromCol, [In] int lngDeleteCols);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809387)]
        int SetRowHeight([In] int lngRow, [In] float sngHeight);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809388)]
        int SetColWidth([In] int lngCol, [In] float sngWidth);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809389)]
        float GetRowHeight([In] int lngRow);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809390)]
        float GetColWidth([In] int lngCol);
        /// <summary>
        /// intCellAlligment has [Optional] but no default value, so an omitted argument sends
        /// default(short), which is 0, not eAlign.CENTER; centring needs (short)eAlign.CENTER, and
        /// the cast is required because the enum is int-based.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809391)]
        int SetCellText([In] int lngRow, [In] int lngCol, [In, MarshalAs(UnmanagedType.BStr)] string strCellText, [In, Optional] short intCellAlligment);
        /// <summary>
        /// The marshaler turns the returned BSTR into a managed string and releases the BSTR, so
        /// the caller deals only with the string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809392)][return: MarshalAs(UnmanagedType.BStr)]
        string GetCellText([In] int lngRow, [In] int lngCol);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809393)]
        int SetCellExtraText([In] int lngRow, [In] int lngCol, [In, MarshalAs(UnmanagedType.BStr)] string strCellExtraText, [In, Optional] short intCellAlligment);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809394)][return: MarshalAs(UnmanagedType.BStr)]
        string GetCellExtraText([In] int lngRow, [In] int lngCol);
        /// <summary>
        /// The picture crosses as a StdPicture interface pointer, while SetCellPictureFile takes a
        /// path instead; both send an alignment of 1 when it is left out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809395)]
        int SetCellPicture([In] int lngRow, [In] int lngCol, [In, MarshalAs(UnmanagedType.Interface)] stdole.StdPicture udtPicture, [In] short intAlliment = 1);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809396)]
        int SetCellPictureFile([In] int lngRow, [In] int lngCol, [In, MarshalAs(UnmanagedType.BStr)] string strPictureFile, [In] short intAlliment = 1);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809397)]
        int SetCellPictureAllignment([In] int lngRow, [In] int lngCol, [In] short intAlliment);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809398)]
        int SetCellAllignment([In] int lngRow, [In] int lngCol, [In] short intAlligment);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809399)]
        short GetCellAllignment([In] int lngRow, [In] int lngCol);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809400)]
        int SetColAllignment([In] int lngCol, [In] short intAlligment);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809401)]
        int SetRowAllignment([In] int lngRow, [In] short intAlligment);
        /// <summary>
        /// Cell colors are ints, whereas PaperBackColor and the other color properties are uint
        /// OLE_COLOR values; a color with the top bit set, such as 0x80000000, needs
        /// unchecked((int)value) to be passed here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809402)]
        int SetCellForeColor([In] int lngRow, [In] int lngCol, [In] int lngColor);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809403)]
        int GetCellForeColor([In] int lngRow, [In] int lngCol);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809404)]
        int SetCellBackColor([In] int lngRow, [In] int lngCol, [In] int lngColor);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809405)]
        int GetCellBackColor([In] int lngRow, [In] int lngCol);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809406)]
        int SetRowForeColor([In] int lngRow, [In] int lngColor);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809407)]
        int SetColForeColor([In] int lngCol, [In] int lngColor);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809408)]
        int SetRowBackColor([In] int lngRow, [In] int lngColor);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809409)]
        int SetColBackColor([In] int lngCol, [In] int lngColor);
        /// <summary>
        /// Sets several font attributes in one call; a partial call still sends Arial, 9, 0 and
        /// false for each attribute it leaves out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809410)]
        int SetCellFont([In] int lngRow, [In] int lngCol, [In, MarshalAs(UnmanagedType.BStr)] string Fontname = "Arial", [In] short FontSize = 9, [In] int ForeColor = 0, [In] bool FontBold = false, [In] bool FontItalic = false, [In] bool FontUnderline = false, [In] bool FontStrikethru = false);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809411)]
        int SetCellFontName([In] int lngRow, [In] int lngCol, [In, MarshalAs(UnmanagedType.BStr)] string strFontName);
        /// <summary>
        /// intStyle is a short while FontStyleConstants is int-based, so FontStyleConstants.BOLD
        /// must be cast to short at the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809412)]
        int SetCellFontStyle([In] int lngRow, [In] int lngCol, [In] short intStyle);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809413)]
        int MergeCells([In] int lngStartRow, [In] int lngStartCol, [In] int lngEndRow, [In] int lngEndCol);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809414)]
        int UnMergeCell([In] int lngStartRow, [In] int lngStartCol, [In] int lngEndRow, [In] int lngEndCol);
        /// <summary>
        /// Returns a VARIANT like About, so the result is an object whose type the control decides;
        /// omitted style, width and color send 0, 1 and 0.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809415)][return: MarshalAs(UnmanagedType.Struct)]
        object DrawGridLine([In] int lngStartRow, [In] int lngStartCol, [In] int lngEndRow, [In] int lngEndCol, [In] short intDrawStyle = 0, [In] short intDrawWidth = 1, [In] int lngBoderColor = 0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809416)]
        int ClearGridLine([In] int lngStartRow, [In] int lngStartCol, [In] int lngEndRow, [In] int lngEndCol);
        /// <summary>
        /// Omitting intDrawStyle sends 0, the value of LineStyleConstants.SOLID; passing that
        /// member explicitly needs a cast to short.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809417)]
        int SetCellBoder([In] int lngRow, [In] int lngCol, [In] short intBoderLineType = 1, [In] short intDrawStyle = 0, [In] short intDrawWidth = 1, [In] int lngBoderColor = 0);
        /// <summary>
        /// Toolbar and tab slots are picked by a short index, and each kind has a picture setter, a
        /// file-path setter and an enable switch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809418)]
        int SetToolBarPicture([In] short intIndex, [In, MarshalAs(UnmanagedType.Interface)] stdole.StdPicture Picture);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809419)]
        int SetToolBarPictureFile([In] short intIndex, [In, MarshalAs(UnmanagedType.BStr)] string strPictureFile);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809420)]
        int SetToolBarEnabled([In] short intIndex, [In] bool blEnabled);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809421)]
        int SetTabPicture([In] short intIndex, [In, MarshalAs(UnmanagedType.Interface)] stdole.StdPicture Picture);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809422)]
        int SetTabPictureFile([In] short intIndex, [In, MarshalAs(UnmanagedType.BStr)] string strPictureFile);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809423)]
        int SetTabEnabled([In] short intIndex, [In] bool blEnabled);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809425)]
        int SetCellRowHeight([In] int lngRow, [In] int lngCol, [In] float sngHeight);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809426)]
        int SetCellFontSize([In] int lngRow, [In] int lngCol, [In] short intSize);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809427)]
        int Clear();
        /// <summary>
        /// SetUnit and SetPaperSize take a raw short, while the Unit and PaperSize properties are
        /// typed with intUnit and intPaperSize, so enum members must be cast to short to be used
        /// here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809428)]
        int SetUnit([In] short intUnit);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809429)]
        int SetPaperSize([In] short intPaperSize);
        // The properties follow the methods in the vtable, in the order of their DispIds.
        [DispId(1745027072)]
        bool AlwayShow { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027072)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027072)][param: In] set; }
        /// <summary>
        /// Each getter and setter takes its own vtable slot, but both share one DispId, so a
        /// late-bound caller uses the same id to get and to put.
        /// </summary>
        [DispId(1745027073)]
        float CellRowHeight { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027073)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027073)][param: In] set; }
        [DispId(1745027074)]
        bool WordWrap { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027074)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027074)][param: In] set; }
        /// <summary>
        /// ComAliasName records that the type library types this as OLE_COLOR; in .NET it is a
        /// plain uint, so it can hold values above int.MaxValue.
        /// </summary>
        [DispId(1745027075)]
        [ComAliasName("stdole.OLE_COLOR")] uint PaperBackColor { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027075)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027075)][param: In] set; }
        [DispId(1745027076)]
        [ComAliasName("stdole.OLE_COLOR")] uint DefaultBoderColor { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027076)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027076)][param: In] set; }
        /// <summary>
        /// The font crosses as a StdFont interface pointer in both directions instead of as
        /// separate name and size values.
        /// </summary>
        [DispId(1745027077)]
        stdole.StdFont DefaultFont { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027077)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027077)][param: In, MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(1745027078)]
        [ComAliasName("stdole.OLE_COLOR")] uint DefaultBackColor { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027078)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027078)][param: In] set; }
        [DispId(1745027079)]
        bool ShowLeftHeader { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027079)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027079)][param: In] set; }
        [DispId(1745027080)]
        bool ShowTopHeader { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027080)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027080)][param: In] set; }
        [DispId(1745027081)]
        bool ShowGrid { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027081)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027081)][param: In] set; }
        [DispId(1745027082)]
        bool HeightCenter { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027082)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027082)][param: In] set; }
        [DispId(1745027083)]
        bool WidthCenter { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027083)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027083)][param: In] set; }
        [DispId(1745027084)]
        float DefaultColWidth { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027084)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027084)][param: In] set; }
        [DispId(1745027085)]
        float DefaultRowHeight { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027085)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027085)][param: In] set; }
        [DispId(1745027086)]
        float PaperHeight { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027086)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027086)][param: In] set; }
        [DispId(1745027087)]
        float PaperWidth { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027087)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027087)][param: In] set; }
        /// <summary>
        /// Typed with intOrientation, so Orientation = intOrientation.Horizontal sends 1, the
        /// enum's underlying value.
        /// </summary>
        [DispId(1745027088)]
        intOrientation Orientation { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027088)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027088)][param: In] set; }
        [DispId(1745027089)]
        intPaperSize PaperSize { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027089)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027089)][param: In] set; }
        [DispId(1745027090)]
        intUnit Unit { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027090)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027090)][param: In] set; }
        /// <summary>
        /// The last declared member, so its getter and setter take the final vtable slots of the
        /// interface.
        /// </summary>
        [DispId(1745027091)]
        bool ShowTopHeaderAlway { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027091)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027091)][param: In] set; }
    }

    /// <summary>
    /// Cell alignment codes for SetCellText and the alignment setters.
    /// </summary>
    public enum eAlign
    {
        /// <summary>
        /// The alignment parameters are shorts, so this int-based member has to be cast before it
        /// can be passed.
        /// </summary>
        CENTER = 4
    }

    /// <summary>
    /// Picture alignment codes for SetCellPictureFile.
    /// </summary>
    public enum ePicture
    {
        /// <summary>
        /// The picture setters send 1 when alignment is omitted, so this value of 4 reaches the
        /// control only if passed explicitly, cast to short.
        /// </summary>
        CENTER = 4
    }

    /// <summary>
    /// Font style bits for SetCellFontStyle.
    /// </summary>
    public enum FontStyleConstants
    {
        BOLD = 1
    }

    /// <summary>
    /// Line styles for DrawGridLine and SetCellBoder.
    /// </summary>
    public enum LineStyleConstants
    {
        /// <summary>
        /// Equals the 0 that DrawGridLine and SetCellBoder send for intDrawStyle when it is
        /// omitted.
        /// </summary>
        SOLID = 0
    }

    /// <summary>
    /// The coclass interface: what "new PrintCell()" creates is a PrintCellClass.
    /// </summary>
    [ComImport, Guid("9C7D7823-849B-46D1-993F-3FDCBD083B32"), CoClass(typeof(PrintCellClass))]
    public interface PrintCell : _PrintCell, __PrintCell_Event
    {
    }

    /// <summary>
    /// The control's outgoing event interface. The samples handle no event, so it declares none.
    /// </summary>
    [ComImport, Guid("C1D5BCAD-0E88-4578-B47B-DF2AE43B971C"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __PrintCell
    {
    }

    /// <summary>
    /// The .NET side of __PrintCell's connection point, served by __PrintCell_EventProvider.
    /// </summary>
    [ComEventInterface(typeof(__PrintCell), typeof(__PrintCell_EventProvider)), ComVisible(false)]
    public interface __PrintCell_Event
    {
    }

    /// <summary>
    /// The Guid attribute gives the enum its identity in COM type information; its member values
    /// are the integers the control receives through the Unit property.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("D8C51B9A-8173-4AB4-AB5D-45C89B37EE17")]
    public enum intUnit
    {
        Inch = 0,
        Millimeter = 1,
        Centimeter = 2,
        twip = 3
    }

    /// <summary>
    /// The Orientation property sends one of these integers, 0 or 1.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("77BD640F-0167-431D-8027-D89AD62B8028")]
    public enum intOrientation
    {
        Erect = 0,
        Horizontal = 1
    }

    /// <summary>
    /// Values run from 0 to 7 without gaps; C# does not restrict an enum to its named members, so a
    /// cast such as (intPaperSize)9 still compiles and is sent as is.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("B573E0AC-6EF7-489E-AE45-97FFD2796AB1")]
    public enum intPaperSize
    {
        A4 = 0,
        A5 = 1,
        B5 = 2,
        Enveloper10 = 3,
        EnveloperDL = 4,
        Legal = 5,
        Letter = 6,
        Custom = 7
    }
}
