/*
 * Declares the managed side of a COM print grid control so .NET code can call it. _PrintCell holds
 * the calls that size and fill a grid of cells, style them, set margins, header and footer, and
 * then preview or print. __PrintCell is the outgoing event interface, and three enums name
 * orientation, paper and unit choices. Strings cross as BSTRs, pictures as COM interface pointers,
 * colors as OLE_COLOR values and bools as VARIANT_BOOLs, the default for COM interfaces. Default
 * parameter values are compiled into each caller, so changing a default here affects only code
 * rebuilt against it.
 */
using System;
using System.Runtime.InteropServices;
using stdole;

namespace EasyPrint {
  /// <summary>
  /// Declared as a dual interface (dispatchable, non-extensible, dual and hidden), so calls from
  /// .NET go through the vtable, not the DispIds. Members must stay in this
  /// order, because moving or inserting one shifts every later slot and calls land on the wrong
  /// method.
  /// </summary>
  [ComImport]
  [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
  [Guid("E62ED2E8-97BD-4D1A-BBAB-1DE9FD8D2B47")]
  public interface _PrintCell {
    /// <summary>
    /// A caller that writes PreView() with no argument sends 1 for intSetting.
    /// </summary>
    [DispId(1610809364)]
    bool PreView([In] short intSetting = 1);

    [DispId(1610809365)]
    bool Printing();

    [DispId(1610809367)]
    int SetBorder([In] float sngLeft, [In] float sngTop, [In] float sngRight,
      [In] float sngBottom);

    /// <summary>
    /// With only strValue given, the call sends tag "L", Arial at size 9, color 0 and false for all
    /// four style flags. ForeColor here is a plain int, while the cell color calls take a uint
    /// carrying the OLE_COLOR alias. SetFooter has the same parameter list.
    /// </summary>
    [DispId(1610809368)]
    int SetHeader([In, MarshalAs(UnmanagedType.BStr)] string strValue,
      [In, MarshalAs(UnmanagedType.BStr)] string strTag = "L",
      [In, MarshalAs(UnmanagedType.BStr)] string Fontname = "Arial",
      [In] short FontSize = 9, [In] int ForeColor = 0, [In] bool FontBold = false,
      [In] bool FontItalic = false, [In] bool FontUnderline = false,
      [In] bool FontStrikethru = false);

    [DispId(1610809369)]
    int SetFooter([In, MarshalAs(UnmanagedType.BStr)] string strValue,
      [In, MarshalAs(UnmanagedType.BStr)] string strTag = "L",
      [In, MarshalAs(UnmanagedType.BStr)] string Fontname = "Arial",
      [In] short FontSize = 9, [In] int ForeColor = 0, [In] bool FontBold = false,
      [In] bool FontItalic = false, [In] bool FontUnderline = false,
      [In] bool FontStrikethru = false);

    /// <summary>
    /// The three strings cross as BSTRs, and a caller that leaves out intLicense sends 0.
    /// </summary>
    [DispId(1610809370)]
    bool Register([In, MarshalAs(UnmanagedType.BStr)] string strName,
      [In, MarshalAs(UnmanagedType.BStr)] string strUserId, 
      [In, MarshalAs(UnmanagedType.BStr)] string strpassword, [In] short intLicense = 0);

    /// <summary>
    /// Struct on the return marks it as a VARIANT, which the interop layer unwraps into an object,
    /// so callers check its runtime type before casting.
    /// </summary>
    [DispId(1610809372)]
    [return: MarshalAs(UnmanagedType.Struct)]
    object About();

    [DispId(1610809379)]
    int SetRows([In] int lngRows);

    [DispId(1610809380)]
    int GetRows();

    [DispId(1610809381)]
    int SetCols([In] int lngCols);

    [DispId(1610809382)]
    int GetCols();

    /// <summary>
    /// With no arguments the call sends row 1, one row, and false for blIsAppendEnd. InsertCols has
    /// the same shape for columns.
    /// </summary>
    [DispId(1610809383)]
    int InsertRows([In] int lngCurrentRow = 1, [In] short intInsertRows = 1,
      [In] bool blIsAppendEnd = false);

    [DispId(1610809384)]
    int InsertCols([In] int lngCurrentCol = 1, [In] short intInsertCols = 1,
      [In] bool blIsAppendEnd = false);

    [DispId(1610809385)]
    int DeleteRow([In] int lngFromRow, [In] int lngDeleteRows);

    [DispId(1610809386)]
    int DeleteCol([In] int lngFromCol, [In] int lngDeleteCols);

    [DispId(1610809387)]
    int SetRowHeight([In] int lngRow, [In] float sngHeight);

    [DispId(1610809388)]
    int SetColWidth([In] int lngCol, [In] float sngWidth);

    [DispId(1610809389)]
    float GetRowHeight([In] int lngRow);

    [DispId(1610809390)]
    float GetColWidth([In] int lngCol);

    /// <summary>
    /// intCellAlligment carries Optional with no default value, so a C# caller that leaves it out
    /// passes 0. This differs from the picture calls below, whose alignment defaults to 1.
    /// SetCellExtraText behaves the same way.
    /// </summary>
    [DispId(1610809391)]
    int SetCellText([In] int lngRow, [In] int lngCol, 
      [In, MarshalAs(UnmanagedType.BStr)] string strCellText,
      [In, Optional] short intCellAlligment);

    [DispId(1610809392)]
    [return: MarshalAs(UnmanagedType.BStr)]
    string GetCellText([In] int lngRow, [In] int lngCol);

    [DispId(1610809393)]
    int SetCellExtraText([In] int lngRow, [In] int lngCol, 
      [In, MarshalAs(UnmanagedType.BStr)] string strCellExtraText,
      [In, Optional] short intCellAlligment);

    [DispId(1610809394)]
    [return: MarshalAs(UnmanagedType.BStr)]
    string GetCellExtraText([In] int lngRow, [In] int lngCol);

    /// <summary>
    /// The picture goes as a COM interface pointer, while SetCellPictureFile takes a path string
    /// instead. Both default the alignment to 1.
    /// </summary>
    [DispId(1610809395)]
    int SetCellPicture([In] int lngRow, [In] int lngCol, [In,
      MarshalAs(UnmanagedType.Interface)] StdPicture udtPicture, [In] short intAlliment = 1);

    [DispId(1610809396)]
    int SetCellPictureFile([In] int lngRow, [In] int lngCol,
      [In, MarshalAs(UnmanagedType.BStr)] string strPictureFile,
      [In] short intAlliment = 1);

    [DispId(1610809397)]
    int SetCellPictureAllignment([In] int lngRow, [In] int lngCol,
      [In] short intAlliment);

    [DispId(1610809398)]
    int SetCellAllignment([In] int lngRow, [In] int lngCol, [In] short intAlligment);

    [DispId(1610809399)]
    short GetCellAllignment([In] int lngRow, [In] int lngCol);

    [DispId(1610809400)]
    int SetColAllignment([In] int lngCol, [In] short intAlligment);

    [DispId(1610809401)]
    int SetRowAllignment([In] int lngRow, [In] short intAlligment);

    /// <summary>
    /// The color is an unsigned 32-bit value tagged with the OLE_COLOR alias. ColorTranslator.ToOle
    /// returns int, so its result needs a cast to uint here. The Get*Color calls return the same
    /// uint form.
    /// </summary>
    [DispId(1610809402)]
    int SetCellForeColor([In] int lngRow, [In] int lngCol, 
      [In, ComAliasName("stdole.OLE_COLOR")] uint udtColor);

    [DispId(1610809403)]
    [return: ComAliasName("stdole.OLE_COLOR")]
    uint GetCellForeColor([In] int lngRow, [In] int lngCol);

    [DispId(1610809404)]
    int SetCellBackColor([In] int lngRow, [In] int lngCol,
      [In, ComAliasName("stdole.OLE_COLOR")] uint udtColor);

    [DispId(1610809405)]
    [return: ComAliasName("stdole.OLE_COLOR")]
    uint GetCellBackColor([In] int lngRow, [In] int lngCol);

    [DispId(1610809406)]
    int SetRowForeColor([In] int lngRow,
      [In, ComAliasName("stdole.OLE_COLOR")] uint udtColor);

    [DispId(1610809407)]
    int SetColForeColor([In] int lngCol,
      [In, ComAliasName("stdole.OLE_COLOR")] uint udtColor);

    [DispId(1610809408)]
    int SetRowBackColor([In] int lngRow,
      [In, ComAliasName("stdole.OLE_COLOR")] uint udtColor);

    [DispId(1610809409)]
    int SetColBackColor([In] int lngCol,
      [In, ComAliasName("stdole.OLE_COLOR")] uint udtColor);

    /// <summary>
    /// Sets name, size, color and four style flags in one call. Leaving every optional argument out
    /// sends Arial, size 9, color 0 and false for all four flags.
    /// </summary>
    [DispId(1610809410)]
    int SetCellFont([In] int lngRow, [In] int lngCol,
      [In, MarshalAs(UnmanagedType.BStr)] string Fontname = "Arial", [In] short FontSize = 9,
      [In, ComAliasName("stdole.OLE_COLOR")] uint ForeColor = 0, [In] bool FontBold = false,
      [In] bool FontItalic = false, [In] bool FontUnderline = false,
      [In] bool FontStrikethru = false);

    [DispId(1610809411)]
    int SetCellFontName([In] int lngRow, [In] int lngCol, 
      [In, MarshalAs(UnmanagedType.BStr)] string strFontName);

    [DispId(1610809412)]
    int SetCellFontStyle([In] int lngRow, [In] int lngCol, [In] short intStyle);

    [DispId(1610809413)]
    int MergeCells([In] int lngStartRow, [In] int lngStartCol, [In] int lngEndRow,
      [In] int lngEndCol);

    [DispId(1610809414)]
    int UnMergeCell([In] int lngStartRow, [In] int lngStartCol, [In] int lngEndRow,
      [In] int lngEndCol);

    /// <summary>
    /// Unlike the other range calls, this one returns a VARIANT rather than an int, so its result
    /// must be cast. Omitted style, width and color send 0, 1 and 0.
    /// </summary>
    [DispId(1610809415)]
    [return: MarshalAs(UnmanagedType.Struct)]
    object DrawGridLine([In] int lngStartRow, [In] int lngStartCol, [In] int lngEndRow,
      [In] int lngEndCol, [In] short intDrawStyle = 0, [In] short intDrawWidth = 1,
      [In, ComAliasName("stdole.OLE_COLOR")] uint lngBoderColor = 0);

    [DispId(1610809416)]
    int ClearGridLine([In] int lngStartRow, [In] int lngStartCol, [In] int lngEndRow,
      [In] int lngEndCol);

    /// <summary>
    /// intBoderLineType defaults to 1. The color here is a plain int, without the OLE_COLOR alias
    /// that DrawGridLine uses.
    /// </summary>
    [DispId(1610809417)]
    int SetCellBoder([In] int lngRow, [In] int lngCol, [In] short intBoderLineType = 1,
      [In] short intDrawStyle = 0, [In] short intDrawWidth = 1, [In] int lngBoderColor = 0);

    /// <summary>
    /// The toolbar and tab calls each come as a picture, a file path and an enabled setter, all
    /// chosen by a short index.
    /// </summary>
    [DispId(1610809418)]
    int SetToolBarPicture([In] short intIndex,
      [In, MarshalAs(UnmanagedType.Interface)] StdPicture Picture);

    [DispId(1610809419)]
    int SetToolBarPictureFile([In] short intIndex, 
      [In, MarshalAs(UnmanagedType.BStr)] string strPictureFile);

    [DispId(1610809420)]
    int SetToolBarEnabled([In] short intIndex, [In] bool blEnabled);

    [DispId(1610809421)]
    int SetTabPicture([In] short intIndex,
      [In, MarshalAs(UnmanagedType.Interface)] StdPicture Picture);

    [DispId(1610809422)]
    int SetTabPictureFile([In] short intIndex, 
      [In, MarshalAs(UnmanagedType.BStr)] string strPictureFile);

    [DispId(1610809423)]
    int SetTabEnabled([In] short intIndex, [In] bool blEnabled);

    [DispId(1610809425)]
    int SetCellRowHeight([In] int lngRow, [In] int lngCol, [In] float sngHeight);

    [DispId(1610809426)]
    int SetCellFontSize([In] int lngRow, [In] int lngCol, [In] short intSize);

    [DispId(1610809427)]
    int Clear();

    [DispId(1610809428)]
    int SetUnit([In] short intUnit);

    [DispId(1610809429)]
    int SetPaperSize([In] short intPaperSize);
  }

  /// <summary>
  /// The control's outgoing event interface, which AxEasyPrint's event sink implements. The
  /// samples handle no event, so it declares none.
  /// </summary>
  [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
  public interface __PrintCell {
  }

  /// <summary>
  /// Members take implicit values from declaration order, so Erect is 0 and Horizontal is 1.
  /// Reordering or inserting a member shifts those numbers.
  /// </summary>
  [Guid("D1C81315-78AC-4009-B794-E421711F201C")]
  public enum intOrientation {
    Erect,

    Horizontal
  }

  /// <summary>
  /// By the same implicit numbering, A4 is 0, Legal 5, Letter 6 and Custom 7.
  /// </summary>
  [Guid("22804365-912A-4F78-8E52-2407C3F95019")]
  public enum intPaperSize {
    A4,

    A5,

    B5,

    Enveloper10,

    EnveloperDL,

    Legal,

    Letter,

    Custom
  }

  /// <summary>
  /// By declaration order, Inch is 0, Millimeter 1, Centimeter 2 and twip 3.
  /// </summary>
  [Guid("112581B7-FC0E-4024-AEB9-02A348B462EB")]
  public enum intUnit {
    Inch,

    Millimeter,

    Centimeter,

    twip
  }
}
