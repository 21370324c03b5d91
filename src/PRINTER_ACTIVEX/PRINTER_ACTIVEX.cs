/*
 * Declares the managed view of a COM printing component: six enums that name the numeric codes the
 * component accepts and returns, plus one imported interface through which the runtime forwards
 * every call to the underlying COM object. Callers mostly set coordinate, size, color and style
 * properties, then call a parameterless or short add method. The drawing calls CircleAdd and
 * LineAdd take no arguments, so those properties are the only way to give them geometry through
 * this interface. Printer selection, default printer, status and setup or teardown calls sit
 * beside the drawing members. Every identifier and ordering here must agree with the component's
 * type library.
 */
namespace PRINTER_ACTIVEX {
    /// <summary>
    /// Values follow the Windows DEVMODE paper-size numbering: 1 through 41 run without gaps, then
    /// SizeUser jumps to 256. Because a C# enum is a plain int underneath, any integer can be cast
    /// to ePaperSize and will cross to COM unchanged, even one with no name here.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("ED2B9AB1-16DB-4AE5-9F12-CC7B769B1C21")]
    public enum ePaperSize {
        SizeLetter = 1,
        SizeLetterSmall = 2,
        SizeTabloid = 3,
        SizeLedger = 4,
        SizeLegal = 5,
        SizeStatement = 6,
        SizeExecutive = 7,
        SizeA3 = 8,
        SizeA4 = 9,
        SizeA4Small = 10,
        SizeA5 = 11,
        SizeB4 = 12,
        SizeB5 = 13,
        SizeFolio = 14,
        SizeQuarto = 15,
        Size10X14 = 16,
        Size11X17 = 17,
        SizeNote = 18,
        SizeEnv9 = 19,
        SizeEnv10 = 20,
        SizeEnv11 = 21,
        SizeEnv12 = 22,
        SizeEnv14 = 23,
        SizeCSheet = 24,
        SizeDSheet = 25,
        SizeESheet = 26,
        SizeEnvDL = 27,
        SizeEnvC5 = 28,
        SizeEnvC3 = 29,
        SizeEnvC4 = 30,
        SizeEnvC6 = 31,
        SizeEnvC65 = 32,
        SizeEnvB4 = 33,
        SizeEnvB5 = 34,
        SizeEnvB6 = 35,
        SizeEnvItaly = 36,
        SizeEnvMonarch = 37,
        SizeEnvPersonal = 38,
        SizeFanfoldUS = 39,
        SizeFanfoldStdGerman = 40,
        SizeFanfoldLglGerman = 41,
        /// <summary>
        /// 256 sits outside the 1–41 block; values 42 to 255 have no member, so a printer size in
        /// that range shows up as an unnamed enum value rather than failing.
        /// </summary>
        SizeUser = 256,
    }
    
    /// <summary>
    /// Numbering matches the classic Visual Basic ScaleMode constants, 0 for User through 10 for
    /// ContainerSize. None of the members of cPrinter___v0 below take or return this type.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("C6986B24-EF92-4AD8-A6D3-6199CD4DAE5F")]
    public enum eScaleMode {
        User = 0,
        /// <summary>
        /// A twip is 1/1440 inch, so one inch is 1440 twips, 72 points or 25.4 millimeters; for
        /// example, 2880 twips equals 2 inches.
        /// </summary>
        Twips = 1,
        Points = 2,
        Pixels = 3,
        Characters = 4,
        Inches = 5,
        Millimeters = 6,
        Centimeters = 7,
        Himetric = 8,
        ContainerPosition = 9,
        ContainerSize = 10,
    }
    
    /// <summary>
    /// The numeric values are what the component receives.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("902C4FD4-AEBB-4B8A-AC53-7EC9F10DA784")]
    public enum eCircleFillStyle {
        /// <summary>
        /// Order follows the Visual Basic FillStyle constants, where 0 fills solid and 1 draws only
        /// the outline; 2 to 7 are hatch patterns.
        /// </summary>
        Solid = 0,
        Transparent = 1,
        HorizontalLine = 2,
        VerticalLine = 3,
        UpwardDiagonal = 4,
        DownwardDiagonal = 5,
        Cross = 6,
        DiagonalCross = 7,
    }
    
    /// <summary>
    /// Values are negative to match the DEVMODE resolution codes, -1 for draft down to -4 for the
    /// highest setting. Positive values are not named here, and the C# side will pass any cast
    /// integer through without checking.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("6544E3D8-ABA7-43BF-8E3C-6A7D5A20DC29")]
    public enum ePrintQuality {
        Draft = -1,
        Low = -2,
        Medium = -3,
        /// <summary>
        /// The member name is used as written by any code or script that refers to it, so renaming
        /// it breaks those references even though the value -4 stays the same.
        /// </summary>
        Hight = -4,
    }
    
    /// <summary>
    /// Values are 1 and 2, matching the DEVMODE orientation codes; 0 has no name, so an enum field
    /// left at its default holds an unnamed value.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("6F42932A-1670-4F3F-B077-74B06F2FF50B")]
    public enum ePrintOrientation {
        Portrait = 1,
        Landscape = 2,
    }
    
    /// <summary>
    /// Numbering follows the DEVMODE paper-source codes from 1 to 11, then skips to 14 for
    /// Cassette; 12 and 13 have no members here.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("611B3771-F6B8-4FA0-A8DF-12F3D5084EF0")]
    public enum ePrintPaperBin {
        Upper = 1,
        Lower = 2,
        Middle = 3,
        Manual = 4,
        Envelope = 5,
        EnvManual = 6,
        Auto = 7,
        Tractor = 8,
        SmallFmt = 9,
        LargeFmt = 10,
        LargeCapacity = 11,
        /// <summary>
        /// Sits at 14, not 12, so a loop over 1 to 12 would miss it and hit two unnamed values on
        /// the way.
        /// </summary>
        Cassette = 14,
    }
    
    /// <summary>
    /// ComImport means the runtime creates no managed implementation; it binds each member to the
    /// COM object at call time, and FHidden keeps the interface out of type-library browsers. For
    /// an imported interface, member declaration order defines the vtable slot order, so adding,
    /// removing or reordering members shifts every slot after the change and sends calls to the
    /// wrong methods.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.GuidAttribute("E42A4FB8-AF56-4AD9-B918-A79EB8C129D9")]
    public interface cPrinter___v0 {
        
        /// <summary>
        /// Each property's getter and setter carry the same DispId as the property, so a late-bound
        /// caller reaches both through one identifier. These ids must match the type library
        /// exactly; changing one makes dispatch-based calls fail or hit another member.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027159)]
        int FormX {
            [System.Runtime.InteropServices.DispIdAttribute(1745027159)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027159)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027158)]
        int FormY {
            [System.Runtime.InteropServices.DispIdAttribute(1745027158)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027158)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// The argument is in/out and marshaled as IDispatch, so the caller passes an object
        /// exposing that interface and, on return, its variable may reference a different object.
        /// The int result is the component's return code; its meaning is not defined in this
        /// interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809432)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int FormAdd([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] ref object cForm);
        
        /// <summary>
        /// PictureX and PictureY are plain ints with no range stated here; the unit they are read
        /// in is decided by the component, not by eScaleMode, which no member uses.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027157)]
        int PictureX {
            [System.Runtime.InteropServices.DispIdAttribute(1745027157)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027157)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027156)]
        int PictureY {
            [System.Runtime.InteropServices.DispIdAttribute(1745027156)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027156)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Same in/out IDispatch pattern as FormAdd: the object reference passed in can be replaced
        /// by the callee before control returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809433)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int PictureBoxAdd([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] ref object cPictureBox);
        
        /// <summary>
        /// The path is passed by reference as a BSTR, so the caller's string variable can come back
        /// changed after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809434)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int PictureFileAdd([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string sPictureFile);
        
        /// <summary>
        /// Declared as uint but tagged as OLE_COLOR, a 32-bit value laid out as 0x00BBGGRR for RGB
        /// colors; pure red is 0x000000FF, or 255, and pure blue is 0x00FF0000, or 16711680. A high
        /// byte of 0x80 marks a system color index instead of RGB.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027155)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint CircleColor {
            [System.Runtime.InteropServices.DispIdAttribute(1745027155)]
            [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027155)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
            set;
        }
        
        /// <summary>
        /// The only floating-point property; it is a double, so fractional ratios such as 0.5 or
        /// 2.0 pass through without rounding.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027154)]
        double CircleAspect {
            [System.Runtime.InteropServices.DispIdAttribute(1745027154)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027154)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// CircleStart and CircleEnd are ints, so any fractional angle or position has to be
        /// rounded by the caller before it is set.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027153)]
        int CircleEnd {
            [System.Runtime.InteropServices.DispIdAttribute(1745027153)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027153)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027152)]
        int CircleStart {
            [System.Runtime.InteropServices.DispIdAttribute(1745027152)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027152)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027151)]
        int CircleRadius {
            [System.Runtime.InteropServices.DispIdAttribute(1745027151)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027151)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027150)]
        int CircleX {
            [System.Runtime.InteropServices.DispIdAttribute(1745027150)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027150)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027149)]
        int CircleY {
            [System.Runtime.InteropServices.DispIdAttribute(1745027149)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027149)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Carries an eCircleFillStyle across COM as its underlying int, so the existing value
        /// table applies directly, for example Cross travels as 6.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027148)]
        PRINTER_ACTIVEX.eCircleFillStyle CircleFillStyle {
            [System.Runtime.InteropServices.DispIdAttribute(1745027148)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027148)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Takes no arguments, so any center, radius, arc bounds, aspect, color or fill it applies
        /// can only come from the Circle* properties set earlier on the same object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809435)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CircleAdd();
        
        /// <summary>
        /// TextX, TextY, TextWidth and TextHeight are independent int properties; nothing in this
        /// interface ties them to TextAdd's string, so their values persist until set again.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027147)]
        int TextX {
            [System.Runtime.InteropServices.DispIdAttribute(1745027147)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027147)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027146)]
        int TextY {
            [System.Runtime.InteropServices.DispIdAttribute(1745027146)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027146)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// A settable int, unlike a measuring function; a value written here is stored in the
        /// component as given, with no check on this side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027145)]
        int TextWidth {
            [System.Runtime.InteropServices.DispIdAttribute(1745027145)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027145)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027144)]
        int TextHeight {
            [System.Runtime.InteropServices.DispIdAttribute(1745027144)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027144)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Unlike PictureFileAdd, the string is in-only, so the caller's value is never replaced;
        /// the BSTR marshaling turns a null C# string into a null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809436)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int TextAdd([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string sText);
        
        /// <summary>
        /// Enum property; writing a value cast from an int outside 1 or 2 still crosses to COM,
        /// since C# does not validate enum values.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027143)]
        PRINTER_ACTIVEX.ePrintOrientation PrintOrientation {
            [System.Runtime.InteropServices.DispIdAttribute(1745027143)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027143)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Expects the negative codes from ePrintQuality, so a positive int cast to this type is
        /// passed through untouched and interpreted by the component.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027142)]
        PRINTER_ACTIVEX.ePrintQuality PrintQuality {
            [System.Runtime.InteropServices.DispIdAttribute(1745027142)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027142)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027141)]
        PRINTER_ACTIVEX.ePrintPaperBin PrintPaperBin {
            [System.Runtime.InteropServices.DispIdAttribute(1745027141)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027141)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Accepts any ePaperSize, including SizeUser at 256; whether a given printer supports the
        /// size is not checked on this side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027140)]
        PRINTER_ACTIVEX.ePaperSize PrintPaperSize {
            [System.Runtime.InteropServices.DispIdAttribute(1745027140)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027140)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// The only read-only property, exposing a device-context handle as a 32-bit int; there is
        /// no setter, so the handle can only change through the component's own calls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027139)]
        int PrinterHDC {
            [System.Runtime.InteropServices.DispIdAttribute(1745027139)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// LineX1, LineY1, LineX2 and LineY2 are four separate ints; each write is its own COM
        /// call, so setting them in any order is possible, and the last value written for each one
        /// is what the component holds.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027138)]
        int LineX1 {
            [System.Runtime.InteropServices.DispIdAttribute(1745027138)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027138)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027137)]
        int LineX2 {
            [System.Runtime.InteropServices.DispIdAttribute(1745027137)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027137)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027136)]
        int LineY1 {
            [System.Runtime.InteropServices.DispIdAttribute(1745027136)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027136)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027135)]
        int LineY2 {
            [System.Runtime.InteropServices.DispIdAttribute(1745027135)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027135)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Same OLE_COLOR encoding as CircleColor; for example green is 0x0000FF00, or 65280.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027134)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint LineColor {
            [System.Runtime.InteropServices.DispIdAttribute(1745027134)]
            [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027134)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
            set;
        }
        
        /// <summary>
        /// A plain int with no range stated here; zero and negative values are passed to the
        /// component unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027133)]
        int LineWidth {
            [System.Runtime.InteropServices.DispIdAttribute(1745027133)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027133)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Parameterless like CircleAdd; the endpoints, color and width it uses can only come from
        /// the Line* properties set beforehand.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809437)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int LineAdd();
        
        /// <summary>
        /// Takes nothing and returns only an int code, so everything it works on must already be in
        /// the component's state.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809438)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int PrintData();
        
        /// <summary>
        /// The key parameter carries OptionalAttribute, so late-bound COM callers may leave it out;
        /// it is marshaled in-only as a BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809439)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Init([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string sKey);
        
        /// <summary>
        /// Parameterless and returns an int code; the interface itself places no order on Init and
        /// DeInit, so any pairing rule is enforced by the component.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809440)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int DeInit();
        
        /// <summary>
        /// Takes no page number, so the page it moves to can only be tracked inside the component.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809442)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int PrintNextPage();
        
        /// <summary>
        /// Returns the printer list as a VBA.Collection marshaled as a COM interface pointer; items
        /// are reached through that collection's own members rather than a .NET list.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809444)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        VBA.Collection GetPrinters();
        
        /// <summary>
        /// Takes a printer name as an in-only BSTR and returns an int code; the name is matched by
        /// the component, so case and spacing rules are its own.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809445)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int SelectPrinter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPrinterName);
        
        /// <summary>
        /// Marshaled as a COM interface in both directions, so the font object is shared by
        /// reference; reading it back may return the same object that was set.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027132)]
        stdole.StdFont TextFont {
            [System.Runtime.InteropServices.DispIdAttribute(1745027132)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027132)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            set;
        }
        
        /// <summary>
        /// Same OLE_COLOR layout as the other color properties, for example black is 0 and white is
        /// 0x00FFFFFF, or 16777215.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027131)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        uint TextColor {
            [System.Runtime.InteropServices.DispIdAttribute(1745027131)]
            [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027131)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
            set;
        }
        
        /// <summary>
        /// Takes a file path and a window handle, both in-only; the handle is a 32-bit int like
        /// PrinterHDC.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809449)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int PrintFile([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string sFile, [System.Runtime.InteropServices.InAttribute()] int hwnd);
        
        /// <summary>
        /// A plain int copy count; zero, negative or very large values are not checked on this
        /// side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027130)]
        int PrintCopies {
            [System.Runtime.InteropServices.DispIdAttribute(1745027130)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1745027130)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Takes the printer name in-only and returns an int code, mirroring SelectPrinter's
        /// signature.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809455)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int SetDefaultPrinter([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPrinterName);
        
        /// <summary>
        /// The only member here that returns a string with no argument; a null BSTR from COM
        /// arrives as a null C# string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809456)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetDefaultPrinter();
        
        /// <summary>
        /// Opens by name and returns an int code; StatusClose takes no name, so the open printer
        /// can only be remembered by the component.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809458)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int StatusOpen([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPrinterName);
        
        /// <summary>
        /// Parameterless; nothing in this interface stops it being called without a prior
        /// StatusOpen.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809459)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int StatusClose();
        
        /// <summary>
        /// Takes an int index and returns a BSTR; the interface states no valid range, so
        /// out-of-range handling belongs to the component.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809462)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetPrinterXVal([System.Runtime.InteropServices.In()] int lIndex);
        
        /// <summary>
        /// Returns a plain int instead of the collection GetPrinters returns, and is the last
        /// vtable slot, so a new member must go after it to keep every existing slot in place.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809463)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetPrintersX();
    }
}
