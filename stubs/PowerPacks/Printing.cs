// Stand-in for the outside library Microsoft.VisualBasic.PowerPacks (its VB6 printing names),
// written from the program's callers. They import the namespaces
// Microsoft.VisualBasic.PowerPacks.Printing and ...Printing.Compatibility.VB6 and the class
// Printer, and call none of its members (their printing goes through
// System.Drawing.Printing.PrintDocument), so the class holds none.
namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
{
    /// <summary>The VB6 printer object; no member of it is called.</summary>
    public class Printer
    {
    }
}
