/*
 * Hosts a COM ActiveX control inside Windows Forms through AxHost and forwards seven typed
 * properties and two methods to the control's dispatch interface. AxHost calls AttachInterfaces to
 * fetch the created control into ocx, CreateSink to register an event sink through a connection
 * point, and DetachSink to cancel that registration. Until ocx holds the control, every forwarding
 * member throws InvalidActiveXStateException naming itself and the access kind. Failures in the
 * three lifecycle overrides are swallowed, so a broken setup shows up only later, as that
 * exception or as missing events.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;
using UMHCONTROLLib;

namespace AxUMHCONTROLLib
{
    /// <summary>
    /// Wrapper-Klasse für die natürliche Schnittstelle der ActiveX-Komponente.
    /// </summary>
    [DesignTimeVisible(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{c4b873f4-099f-4dd7-88d2-2ef97efe03e8}")]
    public class AxUMHControl : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Stays null until AttachInterfaces succeeds; if the cast fails it stays null, so callers
        /// get InvalidActiveXStateException instead of a NullReferenceException.
        /// </summary>
        private _DUMHControl ocx;
        /// <summary>
        /// Created in CreateSink and handed to the connection point as the object the control calls
        /// back on.
        /// </summary>
        private AxUMHControlEventMulticaster eventMulticaster;

        /// <summary>
        /// Records the connection-point registration so DetachSink can disconnect it; it stays null
        /// if CreateSink failed before assigning it.
        /// </summary>
        System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// The CLSID string passed to the base constructor matches the ClsidAttribute above; AxHost
        /// creates the control instance from it.
        /// </summary>
        public AxUMHControl() : base("c4b873f4-099f-4dd7-88d2-2ef97efe03e8")
        {
            // Registers AboutBox as the designer's About box action; it throws like the other
            // members if the control has not been created yet.
            SetAboutBoxDelegate(new System.Windows.Forms.AxHost.AboutBoxDelegate(AboutBox));
        }

        //
        //   Zusammenfassung:
        //       Gets or sets an System.Int16 value.
        //
        [DispId(1)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short bytes
        {
            get
            {
                // Get and set each check ocx separately, so a set before creation fails just as a
                // get does, with PropertySet as the reported kind.
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("bytes", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }

                // Reads the 16-bit value through the control's interface with no conversion or
                // caching; each get goes to the control again.
                return ocx.bytes;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("bytes", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }

                ocx.bytes = value;
            }
        }
        //
        //   Zusammenfassung:
        //       Gets or sets an System.Int16 value.
        //
        [DispId(2)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short addr
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("addr", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }

                // Same forwarding pattern as bytes: a 16-bit value passed through unchanged in
                // both directions.
                return ocx.addr;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("addr", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }

                ocx.addr = value;
            }
        }
        //
        //   Zusammenfassung:
        //       Gets or sets an System.Int16 value.
        //
        [DispId(3)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short cas
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("cas", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }

                // Passed through unchanged; any range checks belong to the control.
                return ocx.cas;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("cas", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }

                ocx.cas = value;
            }
        }
        //
        //   Zusammenfassung:
        //       Gets or sets an System.Int16 value.
        //
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(4)]
        public virtual short command
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("command", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }

                // Passed through unchanged as a 16-bit value.
                return ocx.command;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("command", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }

                ocx.command = value;
            }
        }
        //
        //   Zusammenfassung:
        //       Gets or sets an System.Int32 value.
        //
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(5)]
        public virtual int password
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("password", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }

                // A 32-bit value, unlike the 16-bit properties above, forwarded unchanged.
                return ocx.password;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("password", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }

                ocx.password = value;
            }
        }
        //
        //   Zusammenfassung:
        //       Gets or sets an System.Int32 value.
        //
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(6)]
        public virtual int result
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("result", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }

                // Settable as well as readable; both directions go straight to the control.
                return ocx.result;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("result", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }

                ocx.result = value;
            }
        }
        //
        //   Zusammenfassung:
        //       Gets or sets an System.String value.
        //
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(7)]
        public virtual string memdata
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("memdata", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }

                // The string is handed across unchanged; this wrapper does no validation or
                // trimming.
                return ocx.memdata;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("memdata", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }

                ocx.memdata = value;
            }
        }

        //
        //   Zusammenfassung:
        //       Calls the OperateDog method on the control.
        //       
        //   Rückgabewerte:
        //       System.Int32
        public virtual int OperateDog()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OperateDog", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // The control's integer return value is passed back as is; its meaning is defined by
            // the control.
            int result = ocx.OperateDog();
            return result;
        }
        //
        //   Zusammenfassung:
        //       Calls the AboutBox method on the control.
        public virtual void AboutBox()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Runs the control's own About box, which is also what the designer invokes through
            // the delegate set in the constructor.
            ocx.AboutBox();
        }

        /// <summary>
        /// Called by AxHost to hook up events; any exception is swallowed, so the control keeps
        /// working for properties and methods even when no events can be received.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                eventMulticaster = new AxUMHControlEventMulticaster(this);
                // Looks up the control's connection point for _DUMHControlEvents and registers the
                // multicaster there; it needs ocx already set, otherwise the constructor throws
                // and the catch leaves cookie null.
                cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(_DUMHControlEvents));
            }
            catch (Exception)
            {
            }
        }
        protected override void DetachSink()
        {
            try
            {
                // Cancels the event registration; if cookie was never assigned, the resulting
                // exception is absorbed by the catch.
                cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        protected override void AttachInterfaces()
        {
            try
            {
                // GetOcx returns the underlying control object, and the cast fails if it does not
                // implement _DUMHControl, leaving ocx null.
                ocx = (_DUMHControl)GetOcx();
            }
            catch (Exception)
            {
            }
        }
    }

    [ClassInterface(ClassInterfaceType.None)]
    public class AxUMHControlEventMulticaster : _DUMHControlEvents
    {
        /// <summary>
        /// Holds the hosting wrapper; none of the members shown here read it.
        /// </summary>
        private AxUMHControl parent;

        public AxUMHControlEventMulticaster(AxUMHControl parent)
        {
            this.parent = parent;
        }
    }
}
