namespace UpdateDBTP.Properties
{
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    internal class Resources
    {
        private static global::System.Resources.ResourceManager resourceMan;
        private static global::System.Globalization.CultureInfo resourceCulture;

        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")]
        internal Resources()
        {
            {
                mnsqskcp.hfrwkmur();
            }
        }

        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Resources.ResourceManager ResourceManager
        {
            get
            {
                {
                    yxvbxylg.cuyylmkr();
                    if ((resourceMan == null))
                    {
                        global::System.Resources.ResourceManager temp = new global::System.Resources.ResourceManager("UpdateDBTP.Properties.Resources", typeof(Resources).Assembly);
                        resourceMan = temp;
                    }
                    return resourceMan;
                }
            }
        }

        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Globalization.CultureInfo Culture
        {
            get
            {
                {
                    tkgtntyf.tnccclcf();
                    return resourceCulture;
                }
            }
            set
            {
                {
                    igfcneta.bmatvqkr();
                    resourceCulture = value;
                }
            }
        }
        
        internal static System.Drawing.Bitmap actualizar21
        {
            get
            {
                {
                    hhkgrfxm.snqkfhmd();
                    object obj = ResourceManager.GetObject("actualizar21", resourceCulture);
                    return ((System.Drawing.Bitmap)(obj));
                }
            }
        }

        internal static byte[] ArchivoConf
        {
            get
            {
                {
                    fcpldvkb.iecqgrjy();
                    object obj = ResourceManager.GetObject("ArchivoConf", resourceCulture);
                    return ((byte[])(obj));
                }
            }
        }

        internal static System.Drawing.Bitmap EMBLEMA_B
        {
            get
            {
                {
                    zousipkd.eczmeema();
                    object obj = ResourceManager.GetObject("EMBLEMA_B", resourceCulture);
                    return ((System.Drawing.Bitmap)(obj));
                }
            }
        }

        internal static System.Drawing.Bitmap loading
        {
            get
            {
                {
                    refygndz.nfwocukz();
                    object obj = ResourceManager.GetObject("loading", resourceCulture);
                    return ((System.Drawing.Bitmap)(obj));
                }
            }
        }

        internal static System.Drawing.Bitmap ok1
        {
            get
            {
                {
                    oducoadc.vcphatcy();
                    object obj = ResourceManager.GetObject("ok1", resourceCulture);
                    return ((System.Drawing.Bitmap)(obj));
                }
            }
        }

        internal static System.Drawing.Bitmap registros
        {
            get
            {
                {
                    yjibpfgf.ruasuihc();
                    object obj = ResourceManager.GetObject("registros", resourceCulture);
                    return ((System.Drawing.Bitmap)(obj));
                }
            }
        }

        internal static System.Drawing.Bitmap respaldo
        {
            get
            {
                {
                    nuhjyceq.pgjyfoae();
                    object obj = ResourceManager.GetObject("respaldo", resourceCulture);
                    return ((System.Drawing.Bitmap)(obj));
                }
            }
        }

        internal static System.Drawing.Bitmap rver
        {
            get
            {
                {
                    vlpvdajc.modbivff();
                    object obj = ResourceManager.GetObject("rver", resourceCulture);
                    return ((System.Drawing.Bitmap)(obj));
                }
            }
        }

        internal static System.Drawing.Bitmap serror
        {
            get
            {
                {
                    ozuyhneg.splvaexh();
                    object obj = ResourceManager.GetObject("serror", resourceCulture);
                    return ((System.Drawing.Bitmap)(obj));
                }
            }
        }

        internal static System.Drawing.Bitmap verificar
        {
            get
            {
                {
                    yjibpfgf.ruasuihc();
                    object obj = ResourceManager.GetObject("verificar", resourceCulture);
                    return ((System.Drawing.Bitmap)(obj));
                }
            }
        }

        internal static System.Drawing.Bitmap version2
        {
            get
            {
                {
                    ewewuqlf.cnxzyapn();
                    object obj = ResourceManager.GetObject("version2", resourceCulture);
                    return ((System.Drawing.Bitmap)(obj));
                }
            }
        }
    }
}
