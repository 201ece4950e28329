/*
 * Declares six enums whose members are plain integers counted up from 0. Each carries a fixed
 * Guid, so the COM type library and its clients name the same type. Their numeric values are what
 * crosses to COM, so renumbering or reordering members changes what callers receive.
 */
namespace AutomationToolKit {
    [System.Runtime.InteropServices.Guid("F1741FEE-746D-4118-88A2-CED064EF1FD6")]
    public enum EnumScaleMode {
        
        None = 0,
        
        Left = 1,
        
        Right = 2,
        
        Both = 3,
    }
    
    [System.Runtime.InteropServices.Guid("E761F52B-6E17-49D4-A5C3-395635EAB020")]
    public enum EnumShowMode {
        
        Vertical = 0,
        
        Horizontal = 1,
    }
    
    [System.Runtime.InteropServices.Guid("B548A264-A087-4210-81B3-9F281F399607")]
    public enum EnumStyle {
        
        RectangleLed = 0,
        
        CircleLed = 1,
    }
    
    [System.Runtime.InteropServices.Guid("F1AC2397-194B-4FFF-BE6C-5E592DB2F275")]
    public enum EnumStyle2 {
        
        RectangleButton = 0,
        
        CircleButton = 1,
    }
    
    [System.Runtime.InteropServices.Guid("80B1F377-64C9-45F2-91E0-61FE8D30C994")]
    public enum EnumBorder {
        
        None = 0,
        
        Up_3D = 1,
        
        Down_3D = 2,
    }
    
    [System.Runtime.InteropServices.Guid("1B308252-CC24-4DB9-B8AC-CB05555E4221")]
    public enum EnumBorder2 {
        
        None = 0,
        
        Fixed_Single = 1,
    }
}
