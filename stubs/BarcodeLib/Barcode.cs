// Stand-in for BarcodeLib: frmBarcode.vb only creates a Barcode and never calls it; the other files
// import the namespace or the type. The program draws its barcodes with its own Ean13 classes.
namespace BarcodeLib
{
    public class Barcode
    {
    }
}
