/*
 * Makes the PrintCell COM control usable as a Windows Forms control. Property reads and writes and
 * method calls go to the COM interface held in ocx, and only the colour and font properties change
 * type on the way. On Windows, CreateHandle defers to AxHost, which creates the control and lets
 * AttachInterfaces fill ocx. On any other platform value, CreateHandle fills ocx itself from a
 * ProgID. CreateSink passes ocx and a multicaster to ConnectionPointCookie, so it needs ocx set
 * first, and DetachSink later disconnects the cookie it kept. AttachInterfaces, CreateSink,
 * DetachSink and the off-Windows branch each swallow their exceptions, so a lost ocx surfaces
 * later as InvalidActiveXStateException and a lost sink shows up only as missing events.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AxPrintLib
{
    /// <summary>
    /// Wraps the ActiveX control so it can sit on a Windows Form. Every member forwards to the COM
    /// object held in ocx. Until AttachInterfaces has filled ocx, each member throws
    /// InvalidActiveXStateException instead of calling into COM.
    /// </summary>
    [DesignTimeVisible(true)]
    [AxHost.Clsid("{5512af7b-4fee-4e70-9bd2-96b1ed44bdc0}")]
    public class AxPrintCell : AxHost
    {
        /// <summary>
        /// This stays null until the control's handle exists and AttachInterfaces has run (off
        /// Windows, until CreateHandle has made the control). It also stays null if that failed,
        /// because the failure is swallowed there. Every member checks it before use.
        /// </summary>
        private PrintLib._PrintCell ocx;
        /// <summary>
        /// This receives COM events and re-raises them on this wrapper. It is created in CreateSink
        /// and lives as long as the sink connection.
        /// </summary>
        private AxPrintCellEventMulticaster eventMulticaster;
        /// <summary>
        /// This holds the event connection made in CreateSink. DetachSink disconnects it.
        /// </summary>
        private ConnectionPointCookie cookie;

        /// <summary>
        /// Creates a new instance of the AxPrintCell class
        /// that is hosting the printcell ActiveX control.
        /// </summary>
        public AxPrintCell()
            : base("5512af7b-4fee-4e70-9bd2-96b1ed44bdc0")
        {
        }

        /// <summary>
        /// The DispId matches the dispatch id of this member on the COM interface. If it is
        /// changed, the member no longer lines up with the control's type information.
        /// </summary>
        [DispId(1745027091)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ShowTopHeaderAlway
        {
            get
            {
                // This check runs before any COM call. A caller that touches the control before it
                // is created, or after it is torn down, gets a typed exception rather than a
                // NullReferenceException.
                if (ocx is null)
                {
                    // The member name is a string literal, not nameof. If the property is renamed,
                    // the exception still names the old member until this text is changed too.
                    // PropertyGet tells the caller that a read, not a write or call, failed.
                    throw new InvalidActiveXStateException("ShowTopHeaderAlway", ActiveXInvokeKind.PropertyGet);
                }

                // Nothing is cached in the wrapper, so every read makes a new call across the COM
                // boundary.
                return this.ocx.ShowTopHeaderAlway;
            }
            set
            {
                if (ocx is null)
                {
                    // The setter has its own check and reports PropertySet, so a failed write is
                    // told apart from a failed read of the same property.
                    throw new InvalidActiveXStateException("ShowTopHeaderAlway", ActiveXInvokeKind.PropertySet);
                }

                // No validation happens here. Whatever bool the caller passes goes to the control
                // unchanged.
                this.ocx.ShowTopHeaderAlway = value;
            }
        }

        /// <summary>
        /// The property DispIds run down by one from 1745027091 on ShowTopHeaderAlway to 1745027072
        /// on AlwayShow, which is 19 steps and so 20 properties. Each id must stay equal to the
        /// control's own id for that member.
        /// </summary>
        [DispId(1745027090)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual PrintLib.intUnit Unit
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("Unit", ActiveXInvokeKind.PropertyGet);
                }

                // The enum comes back as the control gives it. A number that intUnit does not name
                // still arrives as that number, because a C# enum can hold any value of its
                // underlying type.
                return this.ocx.Unit;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("Unit", ActiveXInvokeKind.PropertySet);
                }

                // Any integer can be cast to intUnit and compiles. A value the enum does not name
                // is therefore sent to the control with no check in the wrapper.
                this.ocx.Unit = value;
            }
        }

        [DispId(1745027089)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual PrintLib.intPaperSize PaperSize
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("PaperSize", ActiveXInvokeKind.PropertyGet);
                }

                // This property is typed with the intPaperSize enum, while SetPaperSize further
                // down takes a short. The wrapper does no conversion between the two, and each
                // forwards to its own COM member.
                return this.ocx.PaperSize;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("PaperSize", ActiveXInvokeKind.PropertySet);
                }

                // As with Unit, an enum value outside the named members passes through unchecked.
                this.ocx.PaperSize = value;
            }
        }

        [DispId(1745027088)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual PrintLib.intOrientation Orientation
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("Orientation", ActiveXInvokeKind.PropertyGet);
                }

                // Orientation, like Unit and PaperSize, is one of the PrintLib interop enums and
                // crosses COM as its underlying integer.
                return this.ocx.Orientation;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("Orientation", ActiveXInvokeKind.PropertySet);
                }

                // The setter forwards the enum as given. Reading it back afterwards makes a
                // separate COM call.
                this.ocx.Orientation = value;
            }
        }

        [DispId(1745027087)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float PaperWidth
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("PaperWidth", ActiveXInvokeKind.PropertyGet);
                }

                // Width and height are floats passed in both directions with no conversion. The
                // wrapper does not decide their unit.
                return this.ocx.PaperWidth;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("PaperWidth", ActiveXInvokeKind.PropertySet);
                }

                // No range check is made. Zero, negative or NaN values reach the control as given.
                this.ocx.PaperWidth = value;
            }
        }

        [DispId(1745027086)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float PaperHeight
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("PaperHeight", ActiveXInvokeKind.PropertyGet);
                }

                // PaperHeight uses the same forwarding as PaperWidth. The two are independent COM
                // properties, and setting one does not touch the other here.
                return this.ocx.PaperHeight;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("PaperHeight", ActiveXInvokeKind.PropertySet);
                }

                // As with PaperWidth, the float is forwarded with no range check.
                this.ocx.PaperHeight = value;
            }
        }

        [DispId(1745027085)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float DefaultRowHeight
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("DefaultRowHeight", ActiveXInvokeKind.PropertyGet);
                }

                // The default row height and column width below are plain floats read through COM
                // each time. The wrapper stores no copy, so two reads can differ if the control
                // changes the value in between.
                return this.ocx.DefaultRowHeight;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("DefaultRowHeight", ActiveXInvokeKind.PropertySet);
                }

                // The new default goes to the control only. The wrapper changes no rows already in
                // the grid.
                this.ocx.DefaultRowHeight = value;
            }
        }

        [DispId(1745027084)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float DefaultColWidth
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("DefaultColWidth", ActiveXInvokeKind.PropertyGet);
                }

                // DefaultColWidth is the column counterpart of DefaultRowHeight and follows the
                // same pattern.
                return this.ocx.DefaultColWidth;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("DefaultColWidth", ActiveXInvokeKind.PropertySet);
                }

                this.ocx.DefaultColWidth = value;
            }
        }

        [DispId(1745027083)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool WidthCenter
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("WidthCenter", ActiveXInvokeKind.PropertyGet);
                }

                // WidthCenter and HeightCenter are separate bool properties with their own
                // DispIds. The wrapper never sets one when the other changes.
                return this.ocx.WidthCenter;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("WidthCenter", ActiveXInvokeKind.PropertySet);
                }

                this.ocx.WidthCenter = value;
            }
        }

        [DispId(1745027082)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool HeightCenter
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("HeightCenter", ActiveXInvokeKind.PropertyGet);
                }

                // HeightCenter uses the same get path as WidthCenter, with its own null check and
                // exception name.
                return this.ocx.HeightCenter;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("HeightCenter", ActiveXInvokeKind.PropertySet);
                }

                this.ocx.HeightCenter = value;
            }
        }

        [DispId(1745027081)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ShowGrid
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("ShowGrid", ActiveXInvokeKind.PropertyGet);
                }

                // ShowGrid, ShowTopHeader and ShowLeftHeader are three separate COM bools.
                return this.ocx.ShowGrid;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("ShowGrid", ActiveXInvokeKind.PropertySet);
                }

                this.ocx.ShowGrid = value;
            }
        }

        [DispId(1745027080)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ShowTopHeader
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("ShowTopHeader", ActiveXInvokeKind.PropertyGet);
                }

                // ShowTopHeader and ShowTopHeaderAlway are distinct members with different
                // DispIds. This wrapper does not link their values.
                return this.ocx.ShowTopHeader;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("ShowTopHeader", ActiveXInvokeKind.PropertySet);
                }

                this.ocx.ShowTopHeader = value;
            }
        }

        [DispId(1745027079)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ShowLeftHeader
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("ShowLeftHeader", ActiveXInvokeKind.PropertyGet);
                }

                // ShowLeftHeader is forwarded the same way as the top header flag.
                return this.ocx.ShowLeftHeader;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("ShowLeftHeader", ActiveXInvokeKind.PropertySet);
                }

                this.ocx.ShowLeftHeader = value;
            }
        }

        /// <summary>
        /// The attribute records that COM stores this colour as a 32-bit unsigned OLE colour. The
        /// wrapper exposes it to .NET as System.Drawing.Color.
        /// </summary>
        [DispId(1745027078)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color DefaultBackColor
        {
            // Worked example: an OLE value of 255 keeps red in its low byte, so the getter yields
            // a Color with R 255, G 0 and B 0.
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("DefaultBackColor", ActiveXInvokeKind.PropertyGet);
                }

                // The getter turns the OLE colour from the control into a .NET Color, so callers
                // never handle the raw BGR value.
                return AxHost.GetColorFromOleColor(this.ocx.DefaultBackColor);
            }
            // In C#'s default unchecked context the cast below never throws. An int of -1 becomes
            // 4294967295, and 255 stays 255.
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("DefaultBackColor", ActiveXInvokeKind.PropertySet);
                }

                // GetOleColorFromColor returns an int. The cast to uint matches the unsigned type
                // the COM property takes. A value with the top bit set, such as a system colour,
                // keeps its bit pattern through the cast.
                this.ocx.DefaultBackColor = (uint)AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// The font crosses the COM boundary as an stdole.StdFont. The getter and setter convert
        /// between that and System.Drawing.Font.
        /// </summary>
        [DispId(1745027077)]
        [ComAliasName("stdole.StdFont")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Font DefaultFont
        {
            // Each read converts again from the control's font object. The wrapper keeps no Font
            // of its own.
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("DefaultFont", ActiveXInvokeKind.PropertyGet);
                }

                return AxHost.GetFontFromIFont(this.ocx.DefaultFont);
            }
            // The cast below is outside any try block. If GetIFontFromFont gives an object that is
            // not a StdFont, the InvalidCastException reaches the caller.
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("DefaultFont", ActiveXInvokeKind.PropertySet);
                }

                // The IFont made from the .NET Font is cast to StdFont because the COM property is
                // typed as StdFont.
                this.ocx.DefaultFont = (stdole.StdFont)AxHost.GetIFontFromFont(value);
            }
        }

        [DispId(1745027076)]
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color DefaultBoderColor
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("DefaultBoderColor", ActiveXInvokeKind.PropertyGet);
                }

                // The border colour uses the same OLE-to-Color conversion as DefaultBackColor.
                return AxHost.GetColorFromOleColor(this.ocx.DefaultBoderColor);
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("DefaultBoderColor", ActiveXInvokeKind.PropertySet);
                }

                // Same int-to-uint cast as DefaultBackColor, with the same bit pattern kept for
                // values whose top bit is set.
                this.ocx.DefaultBoderColor = (uint)AxHost.GetOleColorFromColor(value);
            }
        }

        [DispId(1745027075)]
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color PaperBackColor
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("PaperBackColor", ActiveXInvokeKind.PropertyGet);
                }

                // PaperBackColor is one of only three Color properties here, with DefaultBackColor
                // and DefaultBoderColor. The row, column and cell colour methods further down take
                // and return raw ints.
                return AxHost.GetColorFromOleColor(this.ocx.PaperBackColor);
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("PaperBackColor", ActiveXInvokeKind.PropertySet);
                }

                // The setter converts the same way as the other two Color properties.
                this.ocx.PaperBackColor = (uint)AxHost.GetOleColorFromColor(value);
            }
        }

        [DispId(1745027074)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool WordWrap
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("WordWrap", ActiveXInvokeKind.PropertyGet);
                }

                // WordWrap is a plain bool forwarded both ways.
                return this.ocx.WordWrap;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("WordWrap", ActiveXInvokeKind.PropertySet);
                }

                // The wrapper neither repaints nor lays anything out after the write. Any visible
                // change is left to the control.
                this.ocx.WordWrap = value;
            }
        }

        [DispId(1745027073)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float CellRowHeight
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("CellRowHeight", ActiveXInvokeKind.PropertyGet);
                }

                // This property takes no row or column, unlike SetCellRowHeight, which takes a
                // row, a column and a height.
                return this.ocx.CellRowHeight;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("CellRowHeight", ActiveXInvokeKind.PropertySet);
                }

                this.ocx.CellRowHeight = value;
            }
        }

        [DispId(1745027072)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AlwayShow
        {
            get
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("AlwayShow", ActiveXInvokeKind.PropertyGet);
                }

                // AlwayShow carries the lowest DispId of the twenty properties.
                return this.ocx.AlwayShow;
            }
            set
            {
                if (ocx is null)
                {
                    throw new InvalidActiveXStateException("AlwayShow", ActiveXInvokeKind.PropertySet);
                }

                this.ocx.AlwayShow = value;
            }
        }

        /// <summary>
        /// The intPaperSize argument is a raw short, unlike the PaperSize property, which takes the
        /// intPaperSize enum. The integer result comes from the control unchanged.
        /// </summary>
        public virtual int SetPaperSize(short intPaperSize)
        {
            if (ocx is null)
            {
                // Methods report MethodInvoke rather than PropertyGet or PropertySet, so the
                // exception shows that a call, not a property access, was attempted.
                throw new InvalidActiveXStateException("SetPaperSize", ActiveXInvokeKind.MethodInvoke);
            }

            // Passing an intPaperSize value here needs an explicit (short) cast. A short variable
            // or literal can go in directly.
            return this.ocx.SetPaperSize(intPaperSize);
        }

        /// <summary>
        /// Like SetPaperSize, this takes a raw short where the Unit property takes the intUnit
        /// enum.
        /// </summary>
        public virtual int SetUnit(short intUnit)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetUnit", ActiveXInvokeKind.MethodInvoke);
            }

            // The int from the control is handed back as is. The wrapper raises nothing based on
            // it, so callers who care about failure must check it themselves.
            return this.ocx.SetUnit(intUnit);
        }

        public virtual int Clear()
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("Clear", ActiveXInvokeKind.MethodInvoke);
            }

            // Clear takes no arguments. The wrapper holds no grid state of its own, so there is
            // nothing here to reset alongside the control.
            return this.ocx.Clear();
        }

        public virtual int SetCellFontSize(int lngRow, int lngCol, short intSize)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellFontSize", ActiveXInvokeKind.MethodInvoke);
            }

            // Row and column go through as ints with no bounds check. The control alone decides
            // whether indexes start at 0 or 1 and what happens outside the grid.
            return this.ocx.SetCellFontSize(lngRow, lngCol, intSize);
        }

        public virtual int SetCellRowHeight(int lngRow, int lngCol, float sngHeight)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellRowHeight", ActiveXInvokeKind.MethodInvoke);
            }

            // Unlike SetRowHeight further down, this method also takes a column. Both pass their
            // float height unchanged.
            return this.ocx.SetCellRowHeight(lngRow, lngCol, sngHeight);
        }

        public virtual int SetTabEnabled(short intIndex, bool blEnabled)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetTabEnabled", ActiveXInvokeKind.MethodInvoke);
            }

            // The tab index is a short, so an int variable needs an explicit cast from C#. Values
            // above 32767 cannot be passed at all.
            return this.ocx.SetTabEnabled(intIndex, blEnabled);
        }

        public virtual int SetTabPictureFile(short intIndex, string strPictureFile)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetTabPictureFile", ActiveXInvokeKind.MethodInvoke);
            }

            // The path string is sent as given. A null string crosses COM as a null BSTR.
            return this.ocx.SetTabPictureFile(intIndex, strPictureFile);
        }

        public virtual int SetTabPicture(short intIndex, stdole.StdPicture picture)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetTabPicture", ActiveXInvokeKind.MethodInvoke);
            }

            // The file and picture variants differ only in the third argument: a path string there
            // and an stdole.StdPicture object here.
            return this.ocx.SetTabPicture(intIndex, picture);
        }

        public virtual int SetToolBarEnabled(short intIndex, bool blEnabled)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetToolBarEnabled", ActiveXInvokeKind.MethodInvoke);
            }

            // The toolbar methods mirror the tab methods above, with the same argument types and
            // the same forwarding.
            return this.ocx.SetToolBarEnabled(intIndex, blEnabled);
        }

        public virtual int SetToolBarPictureFile(short intIndex, string strPictureFile)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetToolBarPictureFile", ActiveXInvokeKind.MethodInvoke);
            }

            // As with SetTabPictureFile, the path goes to the control unchanged.
            return this.ocx.SetToolBarPictureFile(intIndex, strPictureFile);
        }

        public virtual int SetToolBarPicture(short intIndex, stdole.StdPicture picture)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetToolBarPicture", ActiveXInvokeKind.MethodInvoke);
            }

            // The StdPicture reference is passed straight to COM, and the wrapper keeps no
            // reference to it.
            return this.ocx.SetToolBarPicture(intIndex, picture);
        }

        /// <summary>
        /// Parameters marked Optional may be left out when this is called through COM or late
        /// binding. From C#, omitted value-type arguments arrive as their default, 0. Colours here
        /// are plain int OLE values, not System.Drawing.Color.
        /// </summary>
        public virtual int SetCellBoder(int lngRow, int lngCol, [Optional()] short intBoderLineType, [Optional()] short intDrawStyle, [Optional()] short intDrawWidth, [Optional()] int lngBoderColor)
        {
            // Worked example: SetCellBoder(2, 3) from C# sends 2, 3, 0, 0, 0, 0, so line type,
            // style, width and colour all arrive as 0.
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellBoder", ActiveXInvokeKind.MethodInvoke);
            }

            // lngBoderColor is a raw OLE int. ColorTranslator.ToOle(Color.Blue) gives 16711680,
            // because blue sits in the third byte of an OLE colour.
            return this.ocx.SetCellBoder(lngRow, lngCol, intBoderLineType, intDrawStyle, intDrawWidth, lngBoderColor);
        }

        public virtual int ClearGridLine(int lngStartRow, int lngStartCol, int lngEndRow, int lngEndCol)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("ClearGridLine", ActiveXInvokeKind.MethodInvoke);
            }

            // The four ints go through in the order start row, start column, end row, end column.
            // The wrapper does not reorder them, so a start past an end reaches the control as is.
            return this.ocx.ClearGridLine(lngStartRow, lngStartCol, lngEndRow, lngEndCol);
        }

        /// <summary>
        /// This returns object because the COM method returns a Variant. The caller must cast the
        /// result. Its shape is defined by the control.
        /// </summary>
        public virtual object DrawGridLine(int lngStartRow, int lngStartCol, int lngEndRow, int lngEndCol, [Optional()] short intDrawStyle, [Optional()] short intDrawWidth, [Optional()] int lngBoderColor)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("DrawGridLine", ActiveXInvokeKind.MethodInvoke);
            }

            // Unlike ClearGridLine, which returns int, this returns the Variant as object. Called
            // from C# with only the range, the style, width and colour go as 0.
            return this.ocx.DrawGridLine(lngStartRow, lngStartCol, lngEndRow, lngEndCol, intDrawStyle, intDrawWidth, lngBoderColor);
        }

        public virtual int UnMergeCell(int lngStartRow, int lngStartCol, int lngEndRow, int lngEndCol)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("UnMergeCell", ActiveXInvokeKind.MethodInvoke);
            }

            // UnMergeCell and MergeCells take the same four-int range in the same order.
            return this.ocx.UnMergeCell(lngStartRow, lngStartCol, lngEndRow, lngEndCol);
        }

        public virtual int MergeCells(int lngStartRow, int lngStartCol, int lngEndRow, int lngEndCol)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("MergeCells", ActiveXInvokeKind.MethodInvoke);
            }

            // Merging forwards the range without checking that it lies inside the grid or that it
            // overlaps no earlier merge.
            return this.ocx.MergeCells(lngStartRow, lngStartCol, lngEndRow, lngEndCol);
        }

        public virtual int SetCellFontStyle(int lngRow, int lngCol, short intStyle)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellFontStyle", ActiveXInvokeKind.MethodInvoke);
            }

            // intStyle is a raw short, and the wrapper maps no names or flags onto it.
            return this.ocx.SetCellFontStyle(lngRow, lngCol, intStyle);
        }

        public virtual int SetCellFontName(int lngRow, int lngCol, string strFontName)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellFontName", ActiveXInvokeKind.MethodInvoke);
            }

            // The font name string is forwarded unchanged. A null string goes as a null BSTR.
            return this.ocx.SetCellFontName(lngRow, lngCol, strFontName);
        }

        public virtual int SetCellFont(int lngRow, int lngCol, [Optional()] string fontname, [Optional()] short fontSize, [Optional()] int foreColor, [Optional()] bool fontBold, [Optional()] bool fontItalic, [Optional()] bool fontUnderline, [Optional()] bool fontStrikethru)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellFont", ActiveXInvokeKind.MethodInvoke);
            }

            // With only row and column from C#, fontname goes as null and the rest as 0 or false.
            // All nine values are always sent, so the control cannot tell an omitted argument from
            // an explicit 0 or false.
            return this.ocx.SetCellFont(lngRow, lngCol, fontname, fontSize, foreColor, fontBold, fontItalic, fontUnderline, fontStrikethru);
        }

        /// <summary>
        /// The colour arguments on these row, column and cell methods are raw int OLE colours. To
        /// pass a System.Drawing.Color, convert it first, for example with ColorTranslator.ToOle.
        /// </summary>
        public virtual int SetColBackColor(int lngCol, int lngColor)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetColBackColor", ActiveXInvokeKind.MethodInvoke);
            }

            // Worked example: ColorTranslator.ToOle(Color.Red) gives 255, which is the value to
            // pass as lngColor for red.
            return this.ocx.SetColBackColor(lngCol, lngColor);
        }

        public virtual int SetRowBackColor(int lngRow, int lngColor)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetRowBackColor", ActiveXInvokeKind.MethodInvoke);
            }

            // The row form takes the same raw int colour as the column form.
            return this.ocx.SetRowBackColor(lngRow, lngColor);
        }

        public virtual int SetColForeColor(int lngCol, int lngColor)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetColForeColor", ActiveXInvokeKind.MethodInvoke);
            }

            // The fore colour methods take the same raw int OLE colour as the back colour ones.
            return this.ocx.SetColForeColor(lngCol, lngColor);
        }

        public virtual int SetRowForeColor(int lngRow, int lngColor)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetRowForeColor", ActiveXInvokeKind.MethodInvoke);
            }

            // No conversion happens for the row fore colour either.
            return this.ocx.SetRowForeColor(lngRow, lngColor);
        }

        /// <summary>
        /// The colour comes back as a raw OLE int, not a Color. The DefaultBackColor property
        /// converts its value, but this method does not.
        /// </summary>
        public virtual int GetCellBackColor(int lngRow, int lngCol)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("GetCellBackColor", ActiveXInvokeKind.MethodInvoke);
            }

            // ColorTranslator.FromOle turns the result back into a Color. For example, 255 becomes
            // red.
            return this.ocx.GetCellBackColor(lngRow, lngCol);
        }

        public virtual int SetCellBackColor(int lngRow, int lngCol, int lngColor)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellBackColor", ActiveXInvokeKind.MethodInvoke);
            }

            // The wrapper does not compare what a later GetCellBackColor returns with what was
            // sent here.
            return this.ocx.SetCellBackColor(lngRow, lngCol, lngColor);
        }

        public virtual int GetCellForeColor(int lngRow, int lngCol)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("GetCellForeColor", ActiveXInvokeKind.MethodInvoke);
            }

            // The fore colour read also returns a raw OLE int, to be converted by the caller if a
            // Color is wanted.
            return this.ocx.GetCellForeColor(lngRow, lngCol);
        }

        public virtual int SetCellForeColor(int lngRow, int lngCol, int lngColor)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellForeColor", ActiveXInvokeKind.MethodInvoke);
            }

            // Setter counterpart of GetCellForeColor, with the same raw int colour.
            return this.ocx.SetCellForeColor(lngRow, lngCol, lngColor);
        }

        public virtual int SetRowAllignment(int lngRow, short intAlligment)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetRowAllignment", ActiveXInvokeKind.MethodInvoke);
            }

            // Alignment travels as a raw short, and the wrapper assigns no meaning to its values.
            return this.ocx.SetRowAllignment(lngRow, intAlligment);
        }

        public virtual int SetColAllignment(int lngCol, short intAlligment)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetColAllignment", ActiveXInvokeKind.MethodInvoke);
            }

            // The column form takes the same short alignment as the row form.
            return this.ocx.SetColAllignment(lngCol, intAlligment);
        }

        public virtual short GetCellAllignment(int lngRow, int lngCol)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("GetCellAllignment", ActiveXInvokeKind.MethodInvoke);
            }

            // The getter returns short, the same type the alignment setters take, so a value read
            // here can be passed straight back without a cast.
            return this.ocx.GetCellAllignment(lngRow, lngCol);
        }

        public virtual int SetCellAllignment(int lngRow, int lngCol, short intAlligment)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellAllignment", ActiveXInvokeKind.MethodInvoke);
            }

            // Cell alignment is set per row and column, with no range check in the wrapper.
            return this.ocx.SetCellAllignment(lngRow, lngCol, intAlligment);
        }

        public virtual int SetCellPictureAllignment(int lngRow, int lngCol, short intAlliment)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellPictureAllignment", ActiveXInvokeKind.MethodInvoke);
            }

            // The parameter keeps the spelling intAlliment. It is forwarded positionally, so the
            // name does not affect the COM call.
            return this.ocx.SetCellPictureAllignment(lngRow, lngCol, intAlliment);
        }

        /// <summary>
        /// The picture is loaded by the control from the given path. Any file or path error
        /// surfaces however the control reports it through the integer result or a COM exception.
        /// </summary>
        public virtual int SetCellPictureFile(int lngRow, int lngCol, string strPictureFile, [Optional()] short intAlliment)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellPictureFile", ActiveXInvokeKind.MethodInvoke);
            }

            // Omitting intAlliment from C# sends 0 as the alignment.
            return this.ocx.SetCellPictureFile(lngRow, lngCol, strPictureFile, intAlliment);
        }

        public virtual int SetCellPicture(int lngRow, int lngCol, stdole.StdPicture udtPicture, [Optional()] short intAlliment)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellPicture", ActiveXInvokeKind.MethodInvoke);
            }

            // This takes an in-memory StdPicture instead of a path. The optional alignment
            // defaults to 0 the same way.
            return this.ocx.SetCellPicture(lngRow, lngCol, udtPicture, intAlliment);
        }

        public virtual string GetCellExtraText(int lngRow, int lngCol)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("GetCellExtraText", ActiveXInvokeKind.MethodInvoke);
            }

            // A null BSTR from COM comes back as a null string, so callers should check before
            // using the result.
            return this.ocx.GetCellExtraText(lngRow, lngCol);
        }

        public virtual int SetCellExtraText(int lngRow, int lngCol, string strCellExtraText, [Optional()] short intCellAlligment)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellExtraText", ActiveXInvokeKind.MethodInvoke);
            }

            // Omitting intCellAlligment from C# sends 0.
            return this.ocx.SetCellExtraText(lngRow, lngCol, strCellExtraText, intCellAlligment);
        }

        public virtual string GetCellText(int lngRow, int lngCol)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("GetCellText", ActiveXInvokeKind.MethodInvoke);
            }

            // Cell text and extra text are read through separate COM members.
            return this.ocx.GetCellText(lngRow, lngCol);
        }

        public virtual int SetCellText(int lngRow, int lngCol, string strCellText, [Optional()] short intCellAlligment)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCellText", ActiveXInvokeKind.MethodInvoke);
            }

            // Setting the text does not touch the extra text through this wrapper. The alignment
            // is 0 when left out.
            return this.ocx.SetCellText(lngRow, lngCol, strCellText, intCellAlligment);
        }

        public virtual float GetColWidth(int lngCol)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("GetColWidth", ActiveXInvokeKind.MethodInvoke);
            }

            // The width comes back as the control's float, unconverted.
            return this.ocx.GetColWidth(lngCol);
        }

        public virtual float GetRowHeight(int lngRow)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("GetRowHeight", ActiveXInvokeKind.MethodInvoke);
            }

            // The row height is likewise returned unconverted.
            return this.ocx.GetRowHeight(lngRow);
        }

        public virtual int SetColWidth(int lngCol, float sngWidth)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetColWidth", ActiveXInvokeKind.MethodInvoke);
            }

            // The width is forwarded with no check, so a zero or negative value reaches the
            // control.
            return this.ocx.SetColWidth(lngCol, sngWidth);
        }

        public virtual int SetRowHeight(int lngRow, float sngHeight)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetRowHeight", ActiveXInvokeKind.MethodInvoke);
            }

            // SetRowHeight takes only a row, unlike SetCellRowHeight, which also takes a column.
            return this.ocx.SetRowHeight(lngRow, sngHeight);
        }

        public virtual int DeleteCol(int lngFromCol, int lngDeleteCols)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("DeleteCol", ActiveXInvokeKind.MethodInvoke);
            }

            // Both ints are forwarded unchecked, and a zero or negative second argument is sent as
            // is.
            return this.ocx.DeleteCol(lngFromCol, lngDeleteCols);
        }

        public virtual int DeleteRow(int lngFromRow, int lngDeleteRows)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("DeleteRow", ActiveXInvokeKind.MethodInvoke);
            }

            // DeleteRow has the same two-int layout as DeleteCol.
            return this.ocx.DeleteRow(lngFromRow, lngDeleteRows);
        }

        /// <summary>
        /// Every argument is Optional. From C#, a call with none passes 0, 0 and false.
        /// </summary>
        public virtual int InsertCols([Optional()] int lngCurrentCol, [Optional()] short intInsertCols, [Optional()] bool blIsAppendEnd)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("InsertCols", ActiveXInvokeKind.MethodInvoke);
            }

            // The short middle argument limits how many can be asked for in one call to 32767.
            return this.ocx.InsertCols(lngCurrentCol, intInsertCols, blIsAppendEnd);
        }

        public virtual int InsertRows([Optional()] int lngCurrentRow, [Optional()] short intInsertRows, [Optional()] bool blIsAppendEnd)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("InsertRows", ActiveXInvokeKind.MethodInvoke);
            }

            // Same layout as InsertCols. With no arguments from C# it sends 0, 0 and false.
            return this.ocx.InsertRows(lngCurrentRow, intInsertRows, blIsAppendEnd);
        }

        public virtual int GetCols()
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("GetCols", ActiveXInvokeKind.MethodInvoke);
            }

            // Neither count is cached, so GetCols after SetCols makes a second COM call.
            return this.ocx.GetCols();
        }

        public virtual int SetCols(int lngCols)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetCols", ActiveXInvokeKind.MethodInvoke);
            }

            // The new count goes through unchecked.
            return this.ocx.SetCols(lngCols);
        }

        public virtual int GetRows()
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("GetRows", ActiveXInvokeKind.MethodInvoke);
            }

            // GetRows is the row counterpart of GetCols.
            return this.ocx.GetRows();
        }

        public virtual int SetRows(int lngRows)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetRows", ActiveXInvokeKind.MethodInvoke);
            }

            // Like SetCols, the value is forwarded with no range check.
            return this.ocx.SetRows(lngRows);
        }

        public virtual object About()
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("About", ActiveXInvokeKind.MethodInvoke);
            }

            // The Variant result is returned as object, untouched.
            return this.ocx.About();
        }

        /// <summary>
        /// The credentials go straight to the control. The bool result is whatever the control
        /// reports.
        /// </summary>
        public virtual bool Register(string strName, string strUserId, string strpassword, [Optional()] short intLicense)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("Register", ActiveXInvokeKind.MethodInvoke);
            }

            // Omitting intLicense from C# sends 0. Only a bool comes back, so the wrapper can give
            // no reason for a false result.
            return this.ocx.Register(strName, strUserId, strpassword, intLicense);
        }

        /// <summary>
        /// SetFooter and SetHeader share one parameter layout. Only strValue is required. The font
        /// arguments default to 0 or false when left out from C#.
        /// </summary>
        public virtual int SetFooter(string strValue, [Optional()] string strTag, [Optional()] string fontname, [Optional()] short fontSize, [Optional()] int foreColor, [Optional()] bool fontBold, [Optional()] bool fontItalic, [Optional()] bool fontUnderline, [Optional()] bool fontStrikethru)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetFooter", ActiveXInvokeKind.MethodInvoke);
            }

            // Left-out strTag and fontname arrive as null from C#, not as empty strings.
            return this.ocx.SetFooter(strValue, strTag, fontname, fontSize, foreColor, fontBold, fontItalic, fontUnderline, fontStrikethru);
        }

        public virtual int SetHeader(string strValue, [Optional()] string strTag, [Optional()] string fontname, [Optional()] short fontSize, [Optional()] int foreColor, [Optional()] bool fontBold, [Optional()] bool fontItalic, [Optional()] bool fontUnderline, [Optional()] bool fontStrikethru)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetHeader", ActiveXInvokeKind.MethodInvoke);
            }

            // SetHeader forwards its nine arguments exactly as SetFooter does.
            return this.ocx.SetHeader(strValue, strTag, fontname, fontSize, foreColor, fontBold, fontItalic, fontUnderline, fontStrikethru);
        }

        public virtual int SetBorder(float sngLeft, float sngTop, float sngRight, float sngBottom)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("SetBorder", ActiveXInvokeKind.MethodInvoke);
            }

            // The four floats go in left, top, right, bottom order. Swapping them still compiles,
            // because all four share one type.
            return this.ocx.SetBorder(sngLeft, sngTop, sngRight, sngBottom);
        }

        public virtual bool Printing()
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("Printing", ActiveXInvokeKind.MethodInvoke);
            }

            // Printing takes no arguments, and the bool is whatever the control reports.
            return this.ocx.Printing();
        }

        /// <summary>
        /// When intSetting is left out from C#, it is passed as 0.
        /// </summary>
        public virtual bool PreView([Optional()] short intSetting)
        {
            if (ocx is null)
            {
                throw new InvalidActiveXStateException("PreView", ActiveXInvokeKind.MethodInvoke);
            }

            // intSetting is a short, so larger values need a cast and cannot exceed 32767.
            return this.ocx.PreView(intSetting);
        }

        /// <summary>
        /// AxHost calls this to hook up COM events. The multicaster must exist before the cookie is
        /// created, because ConnectionPointCookie advises the control with that sink. Any failure,
        /// for example a control with no __PrintCell connection point, is swallowed. The form still
        /// loads, but no events are raised.
        /// </summary>
        protected override void CreateSink()
        {
            // If the multicaster is built but the cookie fails, eventMulticaster stays set while
            // cookie stays null. DetachSink relies on its own catch for that case.
            try
            {
                // The multicaster gets this wrapper, so events from the control are raised on this
                // instance.
                this.eventMulticaster = new AxPrintCellEventMulticaster(this);
                // The third argument names the source event interface the connection point is
                // looked up by. If it does not match the control's event interface, connecting
                // throws, and the catch below ignores that.
                this.cookie = new ConnectionPointCookie(ocx, this.eventMulticaster, typeof(PrintLib.__PrintCell));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this on teardown to unadvise the event sink. Exceptions are swallowed. If
        /// CreateSink failed, cookie is null and the call throws, so teardown can carry on
        /// regardless.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // cookie is not cleared afterwards. A second DetachSink calls Disconnect on the
                // same cookie, and the catch absorbs whatever that does.
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Off Windows, AxHost cannot create an ActiveX control, so the class that answers to the
        /// control's ProgID is made instead. A failure leaves ocx null, as in AttachInterfaces.
        /// </summary>
        protected override void CreateHandle()
        {
            // Any platform value other than Win32NT takes the fallback below, not only non-Windows
            // systems.
            if (Environment.OSVersion.Platform == PlatformID.Win32NT)
            {
                base.CreateHandle();
                // Returning here keeps Win32NT on the normal AxHost path alone. Without it, the
                // CreateObject fallback would also run there.
                return;
            }

            // The base CreateHandle is never called on this branch, so AxHost does not create the
            // control here. ocx is filled directly instead.
            try
            {
                // The ?? keeps an ocx that already exists, so repeated calls create at most one
                // object. A failure in CreateObject, or an InvalidCastException from the cast, is
                // caught and leaves ocx as it was.
                this.ocx = this.ocx ?? (PrintLib._PrintCell)Microsoft.VisualBasic.Interaction.CreateObject("PrintLib.PrintCell");
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this once the underlying control has been created. If the cast fails, the
        /// exception is swallowed and ocx stays null. Every later member call then throws
        /// InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            // If GetOcx returns null, the cast succeeds without throwing and ocx stays null. Every
            // later member then throws InvalidActiveXStateException.
            try
            {
                // GetOcx returns the raw COM object. The cast asks COM for the _PrintCell
                // interface that all members above call through.
                this.ocx = (PrintLib._PrintCell)this.GetOcx();
            }
            catch (Exception)
            {
            }
        }
    }
}
