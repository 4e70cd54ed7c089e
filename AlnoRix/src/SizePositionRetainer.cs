/*
 * Stores each form's position and size in a JSON list, keyed by an identifier built from the
 * product name, the form name and the form's Tag when set. The file location depends on which
 * settings.ini exists: beside the executable first, then in a folder under the "public"
 * environment directory; if neither exists the path is empty, so loading finds nothing and saving
 * writes nothing. Saving reads the whole list, replaces this form's entry and writes the list
 * back, keeping entries for other forms. Loading and saving both check that the form's top-left
 * corner lies on a screen.
 */
using System;
using System.IO;
using Newtonsoft.Json;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace AlnoRix
{
    public static class SizePositionRetainer
    {
        static string getJSONSettingsPath()
        {
            string exePath = Application.StartupPath;
            string iniDir = Environment.GetEnvironmentVariable("public") + @"\second opinion";
            string exeIni = exePath + @"\settings.ini";
            string iniUser = iniDir + @"\settings.ini";
            string iniLoc = "";
            string jsonLoc = "";

            // The settings.ini beside the executable wins when both exist, so its JSON file is
            // used even if one also exists in the shared folder.
            if (File.Exists(exeIni))
            {
                iniLoc = exeIni;
                jsonLoc = exePath + @"\SizePositionRetainer.json";
            }
            else
                if (File.Exists(iniUser))
                {
                    iniLoc = iniUser;
                    jsonLoc = iniDir + @"\SizePositionRetainer.json";
                }

            return jsonLoc;
        }

        static List<SizePos> getSizePosList()
        {
            string jsonFilePath = getJSONSettingsPath();
            string jsonString = "";

            if (File.Exists(jsonFilePath))
            {
                jsonString = File.ReadAllText(jsonFilePath);
            }

            // When the file is missing the string stays empty and the list comes back null, which
            // both public methods check for.
            List<SizePos> sizePosList = JsonConvert.DeserializeObject<List<SizePos>>(jsonString);
            return sizePosList;
        }

        static void saveSizePosList(List<SizePos> sizePosList)
        {
            string jsonString = JsonConvert.SerializeObject(sizePosList);
            string jsonFilePath = getJSONSettingsPath();
            if (String.IsNullOrEmpty(jsonFilePath))
                return;
            File.WriteAllText(jsonFilePath, jsonString);
        }

        /// <summary>
        /// One entry per form identifier; the properties are what gets serialized to and from the
        /// JSON file.
        /// </summary>
        class SizePos
        {
            String formID;
            int sizeX;
            int sizeY;
            int posX;
            int posY;

            public String FormID { get { return formID; } set { formID = value; } }
            public int SizeX { get { return sizeX; } set { sizeX = value; } }
            public int SizeY { get { return sizeY; } set { sizeY = value; } }
            public int PosX { get { return posX; } set { posX = value; } }
            public int PosY { get { return posY; } set { posY = value; } }
        }

        static String getFormID(Form form)
        {
            // For example, product "App", form "MainForm" and Tag 2 give "App.MainForm.2", so one
            // form class shown with different Tags keeps separate entries.
            String formID = form.ProductName + "." + form.Name;
            if (form.Tag != null)
                formID += "." + form.Tag.ToString();
            return formID;
        }

        static SizePos getFormSettings(Form form, List<SizePos> sizePosList)
        {
            // Only the first matching entry is returned; any later entry with the same identifier
            // is ignored.
            return sizePosList.Where(fs => fs.FormID == getFormID(form)).FirstOrDefault<SizePos>();
        }

        /// <summary>
        /// Only the top-left corner is tested against each screen's working area, so a form may
        /// still extend past a screen edge.
        /// </summary>
        static bool IsOnScreen(SizePos formSettings)
        {
            Screen[] screens = Screen.AllScreens;

            foreach (Screen screen in screens)
            {
                System.Drawing.Point formTopLeft = new System.Drawing.Point(formSettings.PosX, formSettings.PosY);

                if (screen.WorkingArea.Contains(formTopLeft))
                {
                    return true;
                }
            }

            return false;
        }

        public static void loadSizePosition(Form form)
        {
            List<SizePos> sizePosList = getSizePosList();
            if (sizePosList != null)
            {
                SizePos formSettings = getFormSettings(form, sizePosList);
                if (formSettings != null)
                {
                    // A corner stored on a monitor that is no longer attached leaves the form at
                    // its default placement.
                    if (IsOnScreen(formSettings))
                    {
                        form.Left = formSettings.PosX;
                        form.Top = formSettings.PosY;
                        form.Width = formSettings.SizeX;
                        form.Height = formSettings.SizeY;
                    }
                }
            }
        }

        public static void saveSizePosition(Form form)
        {
            List<SizePos> sizePosList = getSizePosList();
            if (sizePosList == null)
            {
                sizePosList = new List<SizePos>();
            }

            SizePos formSettings = getFormSettings(form, sizePosList);
            if (formSettings == null)
            {
                formSettings = new SizePos();
                formSettings.FormID = getFormID(form);
            }

            // The found entry is removed so it can be re-added after updating; a newly created
            // entry is not in the list, so nothing is removed.
            sizePosList.Remove(formSettings);

            formSettings.PosX = form.Left;
            formSettings.PosY = form.Top;
            formSettings.SizeX = form.Width;
            formSettings.SizeY = form.Height;

            // An off-screen position is not re-added, which also drops any earlier entry for this
            // form.
            if (IsOnScreen(formSettings))
            {
                sizePosList.Add(formSettings);
            }

            saveSizePosList(sizePosList);
        }
    }
}
