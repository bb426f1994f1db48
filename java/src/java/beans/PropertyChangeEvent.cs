using System;
using Caffeine;
using Caffeine.Jni;


namespace java.beans
{
    /// <summary>
    /// A "PropertyChange" event gets delivered whenever a bean changes a "bound" or "constrained"
    /// property.
    /// </summary>

    public class PropertyChangeEvent : java.util.EventObject
    {
        /// <summary>
        /// The Java class for the PropertyChangeEvent class.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// The constructor of the PropertyChangeEvent class.
        /// </summary>
        private static readonly JConstructor ctor0;

        /// <summary>
        /// The getPropagationId method of the PropertyChangeEvent class.
        /// </summary>
        private static readonly JMethod getPropagationId_mid0;

        /// <summary>
        /// The setPropagationId method of the PropertyChangeEvent class.
        /// </summary>
        private static readonly JMethod setPropagationId_mid1;

        /// <summary>
        /// The getNewValue method of the PropertyChangeEvent class.
        /// </summary>
        private static readonly JMethod getNewValue_mid2;

        /// <summary>
        /// The getOldValue method of the PropertyChangeEvent class.
        /// </summary>
        private static readonly JMethod getOldValue_mid3;

        /// <summary>
        /// The getPropertyName method of the PropertyChangeEvent class.
        /// </summary>
        private static readonly JMethod getPropertyName_mid4;

        /// <summary>
        /// The toString method of the PropertyChangeEvent class.
        /// </summary>
        private static readonly JMethod toString_mid5;

        /// <summary>
        /// Initializes the PropertyChangeEvent class.
        /// </summary>
        static PropertyChangeEvent()
        {
            // Resolved once at type initialization; a wrong signature makes this type unusable for
            // the rest of the process.
            clazz = Caffeine.Jni.JClass.ForName("java/beans/PropertyChangeEvent");
            // The arguments are the source, the property name, the old value and the new value, in
            // that order.
            ctor0 = clazz.GetConstructor("(Ljava/lang/Object;Ljava/lang/String;Ljava/lang/Object;Ljava/lang/Object;)V");
            getPropagationId_mid0 = clazz.GetMethod("getPropagationId", "()Ljava/lang/Object;");
            // The propagation ID is reserved in Java for future use; setting it changes nothing
            // else on the event.
            setPropagationId_mid1 = clazz.GetMethod("setPropagationId", "(Ljava/lang/Object;)V");
            getNewValue_mid2 = clazz.GetMethod("getNewValue", "()Ljava/lang/Object;");
            getOldValue_mid3 = clazz.GetMethod("getOldValue", "()Ljava/lang/Object;");
            getPropertyName_mid4 = clazz.GetMethod("getPropertyName", "()Ljava/lang/String;");
            // toString is resolved on this class so that the override below calls the Java event's
            // own text form.
            toString_mid5 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        /// <summary>
        /// Constructs an instance of the PropertyChangeEvent class.
        /// </summary>

        public PropertyChangeEvent(java.lang.Object arg0, java.lang.String arg1, java.lang.Object arg2, java.lang.Object arg3) : base(ctor0, new object[]{arg0, arg1, arg2, arg3})
        {
        }

        /// <summary>
        /// Constructs an instance of the PropertyChangeEvent class.
        /// </summary>

        protected PropertyChangeEvent(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Constructs an instance of the PropertyChangeEvent class.
        /// </summary>

        public PropertyChangeEvent(JObject other) : base(other)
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
        /// Gets the propagation ID.
        /// </summary>

        public virtual java.lang.Object getPropagationId()
        {
            // The result is always wrapped in a new object, so this method never returns null even
            // when the Java value is null.
            java.lang.Object ret = new java.lang.Object(getPropagationId_mid0.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Sets the propagation ID.
        /// </summary>

        public virtual void setPropagationId(java.lang.Object arg0)
        {
            setPropagationId_mid1.CallVoid(this, arg0);
        }

        /// <summary>
        /// Gets the new value for the property.
        /// </summary>

        public virtual java.lang.Object getNewValue()
        {
            // Java allows a null new value when it is unknown; the wrapper is still created.
            java.lang.Object ret = new java.lang.Object(getNewValue_mid2.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Gets the old value for the property.
        /// </summary>

        public virtual java.lang.Object getOldValue()
        {
            // Java allows a null old value when it is unknown; the wrapper is still created.
            java.lang.Object ret = new java.lang.Object(getOldValue_mid3.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Gets the programmatic name of the property that was changed.
        /// </summary>

        public virtual java.lang.String getPropertyName()
        {
            // Java allows a null name when several properties changed at once; the result is still
            // wrapped.
            java.lang.String ret = new java.lang.String(getPropertyName_mid4.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Returns a string representation of the object.
        /// </summary>

        public override java.lang.String toString()
        {
            java.lang.String ret = new java.lang.String(toString_mid5.CallObject(this));
            return ret;
        }
    }
}
