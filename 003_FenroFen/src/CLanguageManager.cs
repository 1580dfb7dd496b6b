/*
 * Loads UI translations from a Language.xml file in the application's startup folder and serves
 * them by key. LoadIniFile finds the block whose language attribute matches the requested language
 * and passes it to LoadStringList. LoadStringList empties six public lists and refills them by
 * category: menu, dialog, control, grid, prompt and info. Each Get…Context method scans one list
 * and copies the matching text out through a ref parameter. Before any successful load, every
 * lookup reports 0.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Xml;
using System.IO;
using System.Runtime.InteropServices;

namespace FenroFen
{
    public partial class CLanguageManager
    {
        [DllImport("kernel32")]
        private static extern long WritePrivateProfileString(string section, string key, string val, string filePath); 
        [DllImport("kernel32")]
        private static extern long GetPrivateProfileString(string section, string key, string def, StringBuilder retVal, int size, string filePath);  
        /// <summary>
        /// Each list holds name/translation pairs for one category in file order; they are public,
        /// so other code can read or change them directly.
        /// </summary>
        public List<ITEM_CONTEXT> m_vtMenu = new List<ITEM_CONTEXT>();
        public List<ITEM_CONTEXT> m_vtPrompt = new List<ITEM_CONTEXT>();
        public List<ITEM_CONTEXT> m_vtGrid = new List<ITEM_CONTEXT>();
        public List<ITEM_CONTEXT> m_vtDlg = new List<ITEM_CONTEXT>();
        public List<ITEM_CONTEXT> m_vtControl = new List<ITEM_CONTEXT>();
        public List<ITEM_CONTEXT> m_vtInfo = new List<ITEM_CONTEXT>();
        private int max = 200;
        /// <summary>
        /// Searches only the startup folder itself, not subfolders, comparing names exactly and
        /// case-sensitively. If the file is absent or no block matches _language, nothing is
        /// cleared, so the lists keep whatever an earlier load put there.
        /// </summary>
        public void LoadIniFile(string _language)
        {
            DirectoryInfo theFolder = new DirectoryInfo(System.Windows.Forms.Application.StartupPath);
            FileSystemInfo[] fileInfo = theFolder.GetFileSystemInfos();
            string filePath = "";
            bool theIniFileExist = false;
            foreach (FileSystemInfo fi in fileInfo)
            {
                if (fi.Name.ToString() == "Language.xml")
                {
                    filePath = fi.FullName.ToString().Trim();
                    theIniFileExist = true;
                }
            }
            if (theIniFileExist == true)
            {
                XmlDocument xmlDoc = new XmlDocument();
                xmlDoc.Load(filePath);
                XmlNode xn = xmlDoc.DocumentElement;
                XmlNodeList langNodes = xn.ChildNodes;
                foreach (XmlNode xn1 in langNodes)
                {
                    // Every child of the root must carry a language attribute, or the attribute
                    // lookup yields null and throws. Only the first matching block is loaded,
                    // because the method returns right after it.
                    string strValue = xn1.Attributes["language"].InnerText;
                    if (strValue == _language)
                    {
                        LoadStringList(xn1);
                        return;
                    }
                }
            }
        }
        /// <summary>
        /// Linear scan in which the first match wins when a name repeats. On a hit it sets
        /// strContext and returns 1. On a miss it returns 0 and leaves strContext untouched, so a
        /// caller can pre-load the key or a default and use it as-is afterwards. The other
        /// Get…Context methods follow the same pattern on their own lists.
        /// </summary>
        public int GetMenuContext(string strName, ref string strContext)
        {
            int ret = 0;
            foreach (ITEM_CONTEXT item in m_vtMenu)
            {
                if (item.strName == strName)
                {
                    strContext = item.strContext;
                    ret = 1;
                    return ret;
                }
            }
            return ret;
        }
        public int GetDlgContext(string strName, ref string strContext)
        {
            int ret = 0;
            foreach (ITEM_CONTEXT item in m_vtDlg)
            {
                if (item.strName == strName)
                {
                    strContext = item.strContext;
                    ret = 1;
                    return ret;
                }
            }
            return ret;
        }
        public int GetControlContext(string strName, ref string strContext)
        {
            int ret = 0;
            foreach (ITEM_CONTEXT item in m_vtControl)
            {
                if (item.strName == strName)
                {
                    strContext = item.strContext;
                    ret = 1;
                    return ret;
                }
            }
            return ret;
        }
        public int GetGridContext(string strName, ref string strContext)
        {
            int ret = 0;
            foreach (ITEM_CONTEXT item in m_vtGrid)
            {
                if (item.strName == strName)
                {
                    strContext = item.strContext;
                    ret = 1;
                    return ret;
                }
            }
            return ret;
        }
        /// <summary>
        /// Reverse lookup on the grid list: it finds the first entry whose translated text equals
        /// strContext and returns that entry's key through strName. It uses the same 1/0 result and
        /// leaves strName untouched on a miss.
        /// </summary>
        public int GetGridStrName(string strContext, ref string strName)
        {
            int ret = 0;
            foreach (ITEM_CONTEXT item in m_vtGrid)
            {
                if (item.strContext == strContext)
                {
                    strName = item.strName;
                    ret = 1;
                    return ret;
                }
            }
            return ret;
        }
        public int GetPromptContext(string strName, ref string strContext)
        {
            int ret = 0;
            foreach (ITEM_CONTEXT item in m_vtPrompt)
            {
                if (item.strName == strName)
                {
                    strContext = item.strContext;
                    ret = 1;
                    return ret;
                }
            }
            return ret;
        }
        public int GetInfoContext(string strName, ref string strContext)
        {
            int ret = 0;
            foreach (ITEM_CONTEXT item in m_vtInfo)
            {
                if (item.strName == strName)
                {
                    strContext = item.strContext;
                    ret = 1;
                    return ret;
                }
            }
            return ret;
        }
        /// <summary>
        /// Clears all six lists before reading, so a reload replaces rather than appends, even for
        /// categories absent from the new block. Each child of the language node is a category
        /// whose integer type attribute selects the target list through the Type enum. Each entry
        /// under a category must carry strName and strContext attributes.
        /// </summary>
        private void LoadStringList(XmlNode node)
        {
            int langTypeNum = 0;
            int type = 0;
            int nodeNum = 0;
            m_vtMenu.Clear();
            m_vtDlg.Clear();
            m_vtControl.Clear();
            m_vtGrid.Clear();
            m_vtPrompt.Clear();
            m_vtInfo.Clear();
            for (langTypeNum = 0; langTypeNum < node.ChildNodes.Count; langTypeNum++)
            {
                XmlNodeList langTypeNode = node.ChildNodes;
                XmlNode xn1 = langTypeNode.Item(langTypeNum);
                // The value and type attributes must both exist, or the null attribute lookup
                // throws. Type must also parse as an integer, or Convert.ToInt32 throws. Either
                // failure leaves the lists cleared and only partly refilled.
                string valueType = xn1.Attributes["value"].InnerText;
                type = Convert.ToInt32(xn1.Attributes["type"].InnerText);
                switch (type)
                {
                    case (int)Type.TYPE_MENU:
                        {
                            for (nodeNum = 0; nodeNum < xn1.ChildNodes.Count; nodeNum++)
                            {
                                ITEM_CONTEXT context = new ITEM_CONTEXT();
                                XmlNode xn2 = xn1.ChildNodes.Item(nodeNum);

                                context.strName = xn2.Attributes["strName"].InnerText;
                                context.strContext = xn2.Attributes["strContext"].InnerText;
                                m_vtMenu.Add(context);
                            }
                        }
                        break;
                    case (int)Type.TYPE_DLG:
                        {
                            for (nodeNum = 0; nodeNum < xn1.ChildNodes.Count; nodeNum++)
                            {
                                ITEM_CONTEXT context = new ITEM_CONTEXT();
                                XmlNode xn2 = xn1.ChildNodes.Item(nodeNum);

                                context.strName = xn2.Attributes["strName"].InnerText;
                                context.strContext = xn2.Attributes["strContext"].InnerText;
                                m_vtDlg.Add(context);
                            }
                        }
                        break;
                    case (int)Type.TYPE_CONTROL:
                        {
                            for (nodeNum = 0; nodeNum < xn1.ChildNodes.Count; nodeNum++)
                            {
                                ITEM_CONTEXT context = new ITEM_CONTEXT();
                                XmlNode xn2 = xn1.ChildNodes.Item(nodeNum);

                                context.strName = xn2.Attributes["strName"].InnerText;
                                context.strContext = xn2.Attributes["strContext"].InnerText;
                                m_vtControl.Add(context);
                            }
                        }
                        break;
                    case (int)Type.TYPE_DATAGRID:
                        {
                            for (nodeNum = 0; nodeNum < xn1.ChildNodes.Count; nodeNum++)
                            {
                                ITEM_CONTEXT context = new ITEM_CONTEXT();
                                XmlNode xn2 = xn1.ChildNodes.Item(nodeNum);

                                context.strName = xn2.Attributes["strName"].InnerText;
                                context.strContext = xn2.Attributes["strContext"].InnerText;
                                m_vtGrid.Add(context);
                            }
                        }
                        break;
                        case (int)Type.TYPE_PROMPT:
                        {
                            for (nodeNum = 0; nodeNum < xn1.ChildNodes.Count; nodeNum++)
                            {
                                ITEM_CONTEXT context = new ITEM_CONTEXT();
                                XmlNode xn2 = xn1.ChildNodes.Item(nodeNum);

                                context.strName = xn2.Attributes["strName"].InnerText;
                                context.strContext = xn2.Attributes["strContext"].InnerText;

                                m_vtPrompt.Add(context);
                            }
                        }
                        break;
                        case (int)Type.TYPE_INFO:
                        {
                            for (nodeNum = 0; nodeNum < xn1.ChildNodes.Count; nodeNum++)
                            {
                                ITEM_CONTEXT context = new ITEM_CONTEXT();
                                XmlNode xn2 = xn1.ChildNodes.Item(nodeNum);

                                context.strName = xn2.Attributes["strName"].InnerText;
                                context.strContext = xn2.Attributes["strContext"].InnerText;

                                m_vtInfo.Add(context);
                            }
                        }
                        break;
                    // Categories whose type is outside the six handled values are skipped without
                    // error.
                    default:
                            break;

                }
            }


        }
    }
}
