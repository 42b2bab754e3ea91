/*
 * Keeps the app's five settings as strings in the application's isolated-storage settings, each
 * exposed as a static property. Each getter reads its key through GetValueOrDefault and falls back
 * to a constant default. Each setter writes through AddOrUpdateValue and then saves at once, so
 * every assignment reaches storage.
 */
using System;
using System.IO.IsolatedStorage;

namespace SendSms
{
    public static class SettingsClass
    {
        public static IsolatedStorageSettings isolatedStore = IsolatedStorageSettings.ApplicationSettings;

        const string MessageBodyKeyName = "MessageBody";
        /// <summary>
        /// The seconds value is stored under this key rather than one named after the property;
        /// changing the string would make saved seconds fall back to the default.
        /// </summary>
        const string CountDownSecondKeyName = "CountDownTime";
        const string CountDownHourKeyName = "CountDownHour";
        const string CountDownMinuteKeyName = "CountDownMinute";
        const string MessageToKeyName = "MessageTo";


        // These define our default settings.
        const string MessageBodyDefault = "";
        /// <summary>
        /// Numeric defaults are "0", so callers that convert them with Convert.ToInt32 get zero
        /// before anything is saved.
        /// </summary>
        const string CountDownSecondDefault = "0";
        const string CountDownHourDefault = "0";
        const string CountDownMinuteDefault = "0";
        const string MessageToDefault = "";


        /// <summary>
        /// Returns true when the key is added or its stored value is replaced, false otherwise; it
        /// changes only the in-memory dictionary until Save runs.
        /// </summary>
        public static bool AddOrUpdateValue(string Key, Object value) {
            bool valueChanged = false;

            // if the key exists
            if (isolatedStore.Contains(Key)) {
                // if the value has changed
                if (isolatedStore[Key] != value) {
                    // store the new value
                    isolatedStore[Key] = value;
                    valueChanged = true;
                }
            } else {
                // otherwise create the key.
                isolatedStore.Add(Key, value);
                valueChanged = true;
            }
            return valueChanged;
        }

        /// <summary>
        /// The cast throws InvalidCastException if the key holds a value of a type other than
        /// valueType.
        /// </summary>
        public static valueType GetValueOrDefault<valueType>(string Key, valueType defaultValue) {
            valueType value;

            // If the key exists, retrieve the value.
            if (isolatedStore.Contains(Key)) {
                value = (valueType)isolatedStore[Key];
            } else {
                // Otherwise, use the default value.
                value = defaultValue;
            }

            return value;
        }

        /// <summary>
        /// Writes the whole settings dictionary to isolated storage.
        /// </summary>
        public static void Save() {
            isolatedStore.Save();
        }

        /// <summary>
        /// Each property setter saves right after writing, so callers need not call Save
        /// themselves.
        /// </summary>
        public static string MessageBody
        {
            get {
                return GetValueOrDefault<string>(MessageBodyKeyName, MessageBodyDefault);
            }
            set {
                AddOrUpdateValue(MessageBodyKeyName, value);
                Save();
            }
        }

        public static string CountDownSecond
        {
            get
            {
                return GetValueOrDefault<string>(CountDownSecondKeyName, CountDownSecondDefault);
            }
            set
            {
                AddOrUpdateValue(CountDownSecondKeyName, value);
                Save();
            }
        }

        public static string CountDownHour
        {
            get
            {
                return GetValueOrDefault<string>(CountDownHourKeyName, CountDownHourDefault);
            }
            set
            {
                AddOrUpdateValue(CountDownHourKeyName, value);
                Save();
            }
        }
        public static string CountDownMinute
        {
            get
            {
                return GetValueOrDefault<string>(CountDownMinuteKeyName, CountDownMinuteDefault);
            }
            set
            {
                AddOrUpdateValue(CountDownMinuteKeyName, value);
                Save();
            }
        }


        public static string MessageTo
        {
            get
            {
                return GetValueOrDefault<string>(MessageToKeyName, MessageToDefault);
            }
            set
            {
                AddOrUpdateValue(MessageToKeyName, value);
                Save();
            }
        }
       
    }
}
