/*
 * Wraps a Java MutationEvent object for use through the C# MutationEvent interface. Rather than
 * inheriting from EventJNIImpl, it resolves its own handles for all sixteen methods, including the
 * ten it shares with Event, against the MutationEvent class in its static constructor. Each
 * instance method makes one call through a cached handle on the wrapped object. Strings, nodes and
 * event targets come back as new java.lang.String, NodeJNIImpl and EventTargetJNIImpl wrappers,
 * while shorts, longs and booleans come back through the matching typed call.
 */
namespace org.w3c.dom.events
{
	
	using System;
	
	using Caffeine.Jni;
    
    
    public sealed class MutationEventJNIImpl : java.lang.Object, MutationEvent
    {
		
		private static readonly JClass clazz;
		
		/// <summary>
		/// Change codes 1 to 3 are fixed here rather than read from Java; the short returned by
		/// getAttrChange can be compared against them.
		/// </summary>
		public static readonly short MODIFICATION;
		
		public static readonly short ADDITION;
		
		public static readonly short REMOVAL;
		
		private static readonly JMethod getNewValue_mid0;

		private static readonly JMethod getRelatedNode_mid1;

		private static readonly JMethod initMutationEvent_mid2;

		private static readonly JMethod getAttrChange_mid3;

		private static readonly JMethod getAttrName_mid4;

		private static readonly JMethod getPrevValue_mid5;

		private static readonly JMethod getType_mid6;

		private static readonly JMethod getTarget_mid7;

		private static readonly JMethod getTimeStamp_mid8;

		private static readonly JMethod getBubbles_mid9;

		private static readonly JMethod getCancelable_mid10;

		private static readonly JMethod getCurrentTarget_mid11;

		private static readonly JMethod getEventPhase_mid12;

		private static readonly JMethod initEvent_mid13;

		private static readonly JMethod preventDefault_mid14;

		private static readonly JMethod stopPropagation_mid15;

		static MutationEventJNIImpl()
		{
            MutationEventJNIImpl.MODIFICATION = 1;
            MutationEventJNIImpl.ADDITION = 2;
            MutationEventJNIImpl.REMOVAL = 3;
            // The class is loaded after the three codes but before any lookup, since each
            // GetMethod call is made on it.
            clazz = JClass.ForName("org/w3c/dom/events/MutationEvent");
			getNewValue_mid0 = MutationEventJNIImpl.clazz.GetMethod("getNewValue", "()Ljava/lang/String;");
			getRelatedNode_mid1 = MutationEventJNIImpl.clazz.GetMethod("getRelatedNode", "()Lorg/w3c/dom/Node;");
			// The descriptor lists a string, two booleans, a Node, three strings and a short, and
			// returns void; initMutationEvent's arg0 to arg7 must follow exactly that order.
			initMutationEvent_mid2 = MutationEventJNIImpl.clazz.GetMethod("initMutationEvent", "(Ljava/lang/String;ZZLorg/w3c/dom/Node;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;S)V");
			getAttrChange_mid3 = MutationEventJNIImpl.clazz.GetMethod("getAttrChange", "()S");
			getAttrName_mid4 = MutationEventJNIImpl.clazz.GetMethod("getAttrName", "()Ljava/lang/String;");
			getPrevValue_mid5 = MutationEventJNIImpl.clazz.GetMethod("getPrevValue", "()Ljava/lang/String;");
			// These ten lookups repeat the Event methods under field names with indexes 6 to 15,
			// so they are separate handles from those cached in EventJNIImpl.
			getType_mid6 = MutationEventJNIImpl.clazz.GetMethod("getType", "()Ljava/lang/String;");
			getTarget_mid7 = MutationEventJNIImpl.clazz.GetMethod("getTarget", "()Lorg/w3c/dom/events/EventTarget;");
			getTimeStamp_mid8 = MutationEventJNIImpl.clazz.GetMethod("getTimeStamp", "()J");
			getBubbles_mid9 = MutationEventJNIImpl.clazz.GetMethod("getBubbles", "()Z");
			getCancelable_mid10 = MutationEventJNIImpl.clazz.GetMethod("getCancelable", "()Z");
			getCurrentTarget_mid11 = MutationEventJNIImpl.clazz.GetMethod("getCurrentTarget", "()Lorg/w3c/dom/events/EventTarget;");
			getEventPhase_mid12 = MutationEventJNIImpl.clazz.GetMethod("getEventPhase", "()S");
			initEvent_mid13 = MutationEventJNIImpl.clazz.GetMethod("initEvent", "(Ljava/lang/String;ZZ)V");
			preventDefault_mid14 = MutationEventJNIImpl.clazz.GetMethod("preventDefault", "()V");
			stopPropagation_mid15 = MutationEventJNIImpl.clazz.GetMethod("stopPropagation", "()V");
		}
        
        public MutationEventJNIImpl(JObject other) : 
                base(other)
        {
		}
        
        public static JClass JClass
        {
            get
            {
                return MutationEventJNIImpl.clazz;
            }
        }
        
        public java.lang.String getNewValue()
        {
            java.lang.String __return_val = new java.lang.String(MutationEventJNIImpl.getNewValue_mid0.CallObject(this));
            return __return_val;
        }
        
        public Node getRelatedNode()
        {
            // The related node is always wrapped as NodeJNIImpl, whatever concrete kind of node
            // the Java side returns.
            NodeJNIImpl __return_val = new NodeJNIImpl(MutationEventJNIImpl.getRelatedNode_mid1.CallObject(this));
            return __return_val;
        }
        
        public void initMutationEvent(java.lang.String arg0, bool arg1, bool arg2, Node arg3, java.lang.String arg4, java.lang.String arg5, java.lang.String arg6, short arg7)
        {
            // The C# Node argument goes in the fourth position, matching the Lorg/w3c/dom/Node;
            // slot, and the short arg7 lands in the final S slot.
            MutationEventJNIImpl.initMutationEvent_mid2.CallVoid(this, arg0, arg1, arg2, arg3, arg4, arg5, arg6, arg7);
        }
        
        public short getAttrChange()
        {
            short __return_val = MutationEventJNIImpl.getAttrChange_mid3.CallShort(this);
            return __return_val;
        }
        
        public java.lang.String getAttrName()
        {
            // getAttrName, getPrevValue and getNewValue each build a new java.lang.String wrapper
            // on every call, so repeated reads give distinct C# objects.
            java.lang.String __return_val = new java.lang.String(MutationEventJNIImpl.getAttrName_mid4.CallObject(this));
            return __return_val;
        }
        
        public java.lang.String getPrevValue()
        {
            java.lang.String __return_val = new java.lang.String(MutationEventJNIImpl.getPrevValue_mid5.CallObject(this));
            return __return_val;
        }
        
        public java.lang.String getType()
        {
            java.lang.String __return_val = new java.lang.String(MutationEventJNIImpl.getType_mid6.CallObject(this));
            return __return_val;
        }
        
        public EventTarget getTarget()
        {
            EventTargetJNIImpl __return_val = new EventTargetJNIImpl(MutationEventJNIImpl.getTarget_mid7.CallObject(this));
            return __return_val;
        }
        
        public long getTimeStamp()
        {
            // Reads the 64-bit J result with CallLong, so no narrowing occurs.
            long __return_val = MutationEventJNIImpl.getTimeStamp_mid8.CallLong(this);
            return __return_val;
        }
        
        public bool getBubbles()
        {
            bool __return_val = MutationEventJNIImpl.getBubbles_mid9.CallBoolean(this);
            return __return_val;
        }
        
        public bool getCancelable()
        {
            bool __return_val = MutationEventJNIImpl.getCancelable_mid10.CallBoolean(this);
            return __return_val;
        }
        
        public EventTarget getCurrentTarget()
        {
            EventTargetJNIImpl __return_val = new EventTargetJNIImpl(MutationEventJNIImpl.getCurrentTarget_mid11.CallObject(this));
            return __return_val;
        }
        
        public short getEventPhase()
        {
            short __return_val = MutationEventJNIImpl.getEventPhase_mid12.CallShort(this);
            return __return_val;
        }
        
        public void initEvent(java.lang.String arg0, bool arg1, bool arg2)
        {
            // initEvent uses the shorter (Ljava/lang/String;ZZ)V handle, separate from
            // initMutationEvent's eight-argument one; neither method calls the other here.
            MutationEventJNIImpl.initEvent_mid13.CallVoid(this, arg0, arg1, arg2);
        }
        
        public void preventDefault()
        {
            MutationEventJNIImpl.preventDefault_mid14.CallVoid(this);
        }
        
        public void stopPropagation()
        {
            MutationEventJNIImpl.stopPropagation_mid15.CallVoid(this);
        }
    }
}
