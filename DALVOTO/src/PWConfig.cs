/*
 * Holds one configuration's forms, logic charts, variables and security levels in dictionaries
 * keyed by each item's Name, plus static process-wide settings such as paths, screen size, debug
 * flags and the shared current configuration. Items come in through the Add methods and are read
 * back by name or as name lists. The variable-name lists are built as fresh copies, so callers can
 * append pseudo-variable names without touching the stored set.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Xml.Serialization;
using DALVOTO.IO;
using DALVOTO.UI;

namespace DALVOTO {
    public class PWConfig  {



        public static string currentLocation = @"C:\PlantWatchConfig";
        /// <summary>
        /// Computed once during static initialization from currentLocation's starting value, so
        /// assigning currentLocation later does not change this path.
        /// </summary>
        public static string imageLocation = currentLocation + @"\Images";

        public static string screenResolutionWidth = "0";
        public static string screenResolutionHeight = "0";
        public static string FullScreenResolution = "";

        public static bool debug = false;
        public static bool trace = false;

        /// <summary>
        /// The property adds no logic over this public field, so setting either one has the same
        /// effect.
        /// </summary>
        public static bool _isDirty = false;
        public static bool isDirty {
            get => _isDirty;
            set {
                _isDirty = value;
            }
        }

        public static bool ConfigIsValid = false;

        /// <summary>
        /// Static, so every caller in the process sees the same configuration instance.
        /// </summary>
        public static PWConfig currentConfig { get; set; }
        public SerializableDictionary<string, PWForm> forms = new SerializableDictionary<string, PWForm>();
        private SerializableDictionary<string, PWV5LogicChart> logicCharts = new SerializableDictionary<string, PWV5LogicChart>();
        private SerializableDictionary<string, PWVariable> variables = new SerializableDictionary<string, PWVariable>();
        private SerializableDictionary<string, PWSecurityLevel> securitylevels = new SerializableDictionary<string, PWSecurityLevel>();

        public void AddForm(PWForm form) { forms.Add(form.Name, form); }

        internal string[] getFormNames() {
            // The array is sized to the current count and filled in the dictionary's key
            // enumeration order.
            var arry = new string[forms.Count];
            forms.Keys.CopyTo(arry, 0);
            return arry;
        }

        /// <summary>
        /// Looks the name up directly; containsForm can check first whether the name is present.
        /// </summary>
        public PWForm getForm(string formname) => forms[formname];

        public string currentFormName { get; set; }

        /// <summary>
        /// Appends fourteen built-in names after the stored variable names; the stored set stays
        /// unchanged because getVariableNames returns a new list.
        /// </summary>
        public List<string> getVariableNamesWithDates() {
            var var = getVariableNames();
            var.Add("Date");
            var.Add("Year");
            var.Add("Month");
            var.Add("DayOfMonth");
            var.Add("DayOfWeek");
            var.Add("Time");
            var.Add("Hours");
            var.Add("Minutes");
            var.Add("Seconds");
            var.Add("TimeStamp");
            var.Add("JulianDayOfYear");
            var.Add("ActiveScreenName");
            var.Add("Garbage");
            var.Add("ErrorMessageFromSystem");
            return var;
        }

        // used just for shifting data in arrays
        public List<String> getVariableNamesOnlyArray() {
            var i = 0;
            var name = "";
            var var = getVariableNames();
            var out1 = new List<String>();

            for (i = 0; i < var.Count; i++) {
                name = var[i];
                // Each name is looked up again to read its type, and only an exact, case-sensitive
                // "Array" match is kept.
                if (variables[name].vType == "Array") {
                    out1.Add(var[i]);
                }
            }
            return out1;


        }

        /**
         * get a list of all variable names that are not arrays.
         * used for a data table name
         */
        public List<String> getVariableNamesNotArray() {

            var i = 0;
            var name = "";
            var var = getVariableNames();
            var out1 = new List<String>();
            // allow for a blank variable name
            out1.Add("");


            // don't list the array types because those are meant for data tables not data logger
            for (i = 0; i < var.Count; i++) {
                name = var[i];
                if (variables[name].vType != "Array") {
                    out1.Add(var[i]);
                }
            }
            out1.Add("Date");
            out1.Add("Year");
            out1.Add("Month");
            out1.Add("DayOfMonth");
            out1.Add("DayOfWeek");
            out1.Add("Time");
            out1.Add("Hours");
            out1.Add("Minutes");
            out1.Add("Seconds");
            out1.Add("TimeStamp");
            out1.Add("JulianDayOfYear");
            out1.Add("ActiveScreenName");
            out1.Add("Garbage");
            out1.Add("ErrorMessageFromSystem");
            return out1;

        }
        public List<string> getVariableNames() {
            List<string> names = new List<string>();
            names.AddRange(variables.Keys);
            return names;

        }

        public List<string> getSecurityLevelNames() {
            List<string> names = new List<string>();
            names.AddRange(securitylevels.Keys);
            return names;

        }

        public void AddVariable(PWVariable var) { variables.Add(var.Name, var); }


        public void AddSecurityLevel(PWSecurityLevel seclev) { securitylevels.Add(seclev.Name, seclev); }

        public void AddLogicChart(PWV5LogicChart chart) {
            logicCharts.Add(chart.Name, chart);
        }


        /// <summary>
        /// Unlike the variable and security level name methods, this returns the dictionary's own
        /// key collection rather than a copy.
        /// </summary>
        public ICollection getLogicChartNames() {
            return logicCharts.Keys;
        }

        public int getNumScreens() {
            return forms.Count;
        }

        public bool containsForm(string s) => forms.Keys.Contains(s);

        /// <summary>
        /// Removes by the form's current Name, so that name must still equal the key the form was
        /// added under.
        /// </summary>
        public void DeleteForm(PWForm activePWForm) => forms.Remove(activePWForm.Name);
    }

}
