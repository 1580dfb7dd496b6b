using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using FenroFen;
using Xunit;
using static TestSupport;

public class MainFormTests
{
    static string Model(DataTable table)
    {
        foreach (DataRow row in table.Rows)
            if (row["配置类型"].ToString() == "0")
                return row["配置名称"].ToString();
        return null;
    }

    [Fact]
    public void StartOpensTabsAllDisconnected()
    {
        using (var form = Start())
        {
            Assert.Equal(3, Tabs(form).TabCount);
            foreach (TabPage page in Tabs(form).TabPages)
                Assert.Equal("Disconnect   ", page.Text);
            Assert.Equal(3, GlobalVariables.m_connectionList.Count);
            Assert.All(GlobalVariables.m_connectionList, c => Assert.Equal(0, c.m_connectStatus));
            Assert.Equal(3, mainForm.m_tableList.Count);
        }
    }

    [Fact]
    public void ConnectNamesTabAndLoadsItsModelTable()
    {
        using (var form = Start())
        {
            string[] first = Connect(form, 0, "DMC5800-0");
            Assert.Equal(new[] { "DMC5480-0 free", "DMC2410C-0 free", "DMC5800-0 free" }, first);
            Assert.Equal("DMC5800-0   ", Tabs(form).TabPages[0].Text);
            Assert.Equal("DMC5800", Model(mainForm.m_tableList[0]));

            string[] second = Connect(form, 1, "DMC2410C-0");
            Assert.Contains("DMC5800-0 connected", second);
            Assert.Equal("DMC2410C-0   ", Tabs(form).TabPages[1].Text);
            Assert.Equal("DMC2410C", Model(mainForm.m_tableList[1]));
            Assert.Equal("DMC5800", Model(mainForm.m_tableList[0]));
            Assert.Equal(3, mainForm.m_tableList.Count);
        }
    }

    // 刷新 scans the card families again: the list is the one the dialog opened with.
    [Fact]
    public void RefreshListsTheCardsTheDialogOpenedWith()
    {
        using (var form = Start())
        {
            string[] opened = null, refreshed = null;
            Func<connectForm, string[]> names = dlg => ((ListView)dlg.Controls["deviceListView"]).Items
                .Cast<ListViewItem>().Select(item => item.SubItems[1].Text).ToArray();
            WithDialog<connectForm>(dlg =>
            {
                opened = names(dlg);
                ((Button)dlg.Controls["RefreshButton"]).PerformClick();
                refreshed = names(dlg);
                dlg.Close();
            }, () => Press(form, 0, "connectButton"));
            Assert.Equal(new[] { "DMC5480-0", "DMC2410C-0", "DMC5800-0" }, opened);
            Assert.Equal(opened, refreshed);
        }
    }

    [Fact]
    public void DisconnectAndReconnectSetTheTabsConnectionState()
    {
        using (var form = Start())
        {
            Connect(form, 1, "DMC5480-0");

            Press(form, 1, "disconnectButton");
            Assert.Equal(0, GlobalVariables.m_connectionList[1].m_connectStatus);
            Assert.Equal("DMC5480-0   ", Tabs(form).TabPages[1].Text);
            Assert.Contains("DMC5480-0 disconnect", Connect(form, 0, ""));

            Press(form, 1, "reconnectButton");
            Assert.Equal(1, GlobalVariables.m_connectionList[1].m_connectStatus);
            Assert.Equal("DMC5480-0   ", Tabs(form).TabPages[1].Text);
        }
    }
}
