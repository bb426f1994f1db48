/*
 * Exposes java.util.prefs.PreferenceChangeEvent through JNI as a subclass of the EventObject
 * wrapper. The static constructor resolves the class, one constructor and three getters once. Each
 * getter calls Java on this object and wraps the returned reference in a new C# wrapper.
 */
using System;
using Caffeine.Jni;

namespace java.util.prefs
{
    public class PreferenceChangeEvent : EventObject
    {
        private static readonly JClass clazz;


        
        private static readonly JConstructor ctor0;
        
        private static readonly JMethod getKey_mid0;
        private static readonly JMethod getNode_mid1;
        private static readonly JMethod getNewValue_mid2;


            
            static PreferenceChangeEvent()
            {
                clazz = JClass.ForName("java/util/prefs/PreferenceChangeEvent");



                
            // This descriptor is a Preferences node followed by two Strings, returning void,
            // matching the three arguments of the public constructor in that order.
            ctor0 = clazz.GetConstructor("(Ljava/util/prefs/Preferences;Ljava/lang/String;Ljava/lang/String;)V");


            getKey_mid0 = clazz.GetMethod("getKey", "()Ljava/lang/String;");
            getNode_mid1 = clazz.GetMethod("getNode", "()Ljava/util/prefs/Preferences;");
            getNewValue_mid2 = clazz.GetMethod("getNewValue", "()Ljava/lang/String;");
            }


        
            public PreferenceChangeEvent(Preferences arg0, java.lang.String arg1, java.lang.String arg2)
                : base(ctor0, arg0, arg1, arg2) {


            }

        

        protected PreferenceChangeEvent(JConstructor ctr, params object[] args) : base(ctr, args) { }
        /// <summary>
        /// Wraps a Java event that already exists instead of constructing a new one.
        /// </summary>
        public PreferenceChangeEvent(JObject other) : base(other) { }

        public static JClass JClass
        {
            get { return clazz; }
        }




    
            public virtual java.lang.String getKey()
            {
                
                
                JObject __jobj = getKey_mid0.CallObject(this);




                return new java.lang.String(__jobj);
            }
                
            public virtual Preferences getNode()
            {
                
                
                JObject __jobj = getNode_mid1.CallObject(this);




                // The declared return type is Preferences, but the reference is wrapped in
                // PreferencesJNIImpl, the concrete wrapper used here.
                return new PreferencesJNIImpl(__jobj);
            }
        
            public virtual java.lang.String getNewValue()
            {
                
                
                JObject __jobj = getNewValue_mid2.CallObject(this);




                // A fresh String wrapper is made on every call, and nothing is cached on the C#
                // side.
                return new java.lang.String(__jobj);
            }
    }
}
