/*
 * Adds to AITests a check that module choice 2 lists four ports, that port 3 reads 1.5 V, and that
 * module choice 1 cuts the list to two ports.
 */
using System.Linq;
using System.Windows.Forms;
using Xunit;
using static FormDriver;

// 029's Form1 as 019 starts it: what 028's form lacks.
public partial class AITests
{
    [Fact]
    public void ModuleChoiceListsItsPortsAndTheFourthPortReads()
    {
        Combo("cboModule").SelectedIndex = 2;
        Assert.Equal(new object[] { "Port 0", "Port 1", "Port 2", "Port 3" }, Combo("cboPort").Items.Cast<object>());
        Combo("cboPort").SelectedIndex = 3;
        Volts(1.5, Read("btnAICh")[0]);
        Combo("cboModule").SelectedIndex = 1;
        Assert.Equal(2, Combo("cboPort").Items.Count);
    }
}
