namespace SendSMS.Properties {
    
    
    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0" +
        ".0.0")]
    internal sealed partial class Settings : global::System.Configuration.ApplicationSettingsBase {
        
        private static Settings defaultInstance = ((Settings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new Settings())));
        
        public static Settings Default {
            get {
                return defaultInstance;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/apis/getCountries.ashx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string Countries {
            get {
                return ((string)(this["Countries"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/apis/getSenderIDs.ashx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string SenderIDs {
            get {
                return ((string)(this["SenderIDs"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/apis/getMessageTypes.ashx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string MessageTypes {
            get {
                return ((string)(this["MessageTypes"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/apis/getGroups.ashx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string ContactGroups {
            get {
                return ((string)(this["ContactGroups"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/apis/getContacts.ashx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string GroupContacts {
            get {
                return ((string)(this["GroupContacts"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/apis/getDrafts.ashx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string Drafts {
            get {
                return ((string)(this["Drafts"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/apis/getLogin.ashx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string Login {
            get {
                return ((string)(this["Login"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/login.aspx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string ForgotPassword {
            get {
                return ((string)(this["ForgotPassword"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/Signup.aspx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string Register {
            get {
                return ((string)(this["Register"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/SendSMS.aspx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string SendSMS {
            get {
                return ((string)(this["SendSMS"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/apis/getInbox.ashx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string Inbox {
            get {
                return ((string)(this["Inbox"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/apis/getSMSReport.ashx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string SMSReport {
            get {
                return ((string)(this["SMSReport"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/apis/getBalance.ashx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string GetBalance {
            get {
                return ((string)(this["GetBalance"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/websms/SendBulkSMS.aspx")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string SendBulkSMS {
            get {
                return ((string)(this["SendBulkSMS"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("SMSGATEWAY.EXAMPLE")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string AppName {
            get {
                return ((string)(this["AppName"]));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://www.smsgateway.example/WebSMS/APIs/Images/logo.png")]
        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        public string Logo {
            get {
                return ((string)(this["Logo"]));
            }
        }
    }
}
