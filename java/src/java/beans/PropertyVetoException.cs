using System;
using Caffeine;
using Caffeine.Jni;


namespace java.beans
{
    /// <summary>
    /// A PropertyVetoException is thrown when a proposed change to a property represents an
    /// unacceptable value.
    /// </summary>

    public class PropertyVetoException : java.lang.Exception
    {
        /// <summary>
        /// The Java class for the PropertyVetoException class.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// The constructor of the PropertyVetoException class.
        /// </summary>
        private static readonly JConstructor ctor0;

        /// <summary>
        /// The getPropertyChangeEvent method of the PropertyVetoException class.
        /// </summary>
        private static readonly JMethod getPropertyChangeEvent_mid0;

        /// <summary>
        /// Initializes the PropertyVetoException class.
        /// </summary>
        static PropertyVetoException()
        {
            // Resolved once; the Java class has only the constructor that takes both a message and
            // an event.
            clazz = Caffeine.Jni.JClass.ForName("java/beans/PropertyVetoException");
            // Java has no no-argument constructor here, so this wrapper offers none either.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/beans/PropertyChangeEvent;)V");
            getPropertyChangeEvent_mid0 = clazz.GetMethod("getPropertyChangeEvent", "()Ljava/beans/PropertyChangeEvent;");
        }

        /// <summary>
        /// Constructs an instance of the PropertyVetoException class.
        /// </summary>

        public PropertyVetoException(java.lang.String arg0, PropertyChangeEvent arg1) : base(ctor0, new object[]{arg0, arg1})
        {
        }

        /// <summary>
        /// Constructs an instance of the PropertyVetoException class.
        /// </summary>

        protected PropertyVetoException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Constructs an instance of the PropertyVetoException class.
        /// </summary>

        public PropertyVetoException(JObject other) : base(other)
        {
        }

        /// <summary>
        /// Gets the JClass for the class.
        /// </summary>

        public static JClass JClass {
            get {
                // Returns the class handle cached at type initialization.
                return clazz;
            }
        }

        /// <summary>
        /// Gets the vetoed PropertyChangeEvent.
        /// </summary>

        public virtual java.beans.PropertyChangeEvent getPropertyChangeEvent()
        {
            // The returned event is wrapped in a new PropertyChangeEvent object, so this method
            // never returns null.
            PropertyChangeEvent ret = new PropertyChangeEvent(getPropertyChangeEvent_mid0.CallObject(this));
            return ret;
        }
    }
}
