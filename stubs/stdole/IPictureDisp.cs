// Stand-in for stdole (the OLE Automation type library's interop assembly): IPictureDisp, the picture type that
// 004's ImageToPictureConverter hands to Inventor as a button icon. No member of it is called.
namespace stdole
{
    public interface IPictureDisp { }
}
