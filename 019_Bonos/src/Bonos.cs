namespace Bonos {
    using System.Runtime.CompilerServices;
    using System.Diagnostics;
    using System.Windows.Forms;
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Data.OleDb;
    using System.Reflection;
    using Utilidades;
    
    
    [Microsoft.VisualBasic.CompilerServices.DesignerGeneratedAttribute()]
    public class frmEspera : Form {
        
        private Colorear objColorear;
        
        private Redimensionar objTamaño;
        
        private string strIdioma;
        
        private IContainer components;
        
        private Panel _Panel1;
        
        private ProgressBar _progreso;
        
        private Timer _tmrEspera;
        
        private Label _lblTitulo;
        
        public frmEspera(OleDbConnection con, Point posicion, Size tamaño, Redimensionar _tam, string _idioma) {
            this.objColorear = new Colorear(con, (string)null, (string)null, Assembly.GetExecutingAssembly().GetName().Name + "_" + this.GetType().ToString());
            this.objTamaño = _tam;
            this.strIdioma = _idioma;
            this.lanzarPrincipal(tamaño, posicion);
            this.Traducir(con);
        }
        
        private void Traducir(object con) {
            if ((this.strIdioma != "ESP")) {
                Idiomas objIdioma = new Idiomas();
                Form formulario = this;
                objIdioma.TraducirFormulario(((OleDbConnection)(con)), ref formulario);
            }
        }
        
        public void lanzarPrincipal(Size tamaño, Point posicion) {
            this.InitializeComponent();
            Form formulario = this;
            this.objColorear.ColorearFormulario(ref formulario);
            this.objTamaño.CambiarTamaño(this, this.Width, this.Height, tamaño.Width, tamaño.Height, true);
            this.Top = posicion.Y;
            this.Left = posicion.X;
        }
        
        [DebuggerStepThrough()]
        private void InitializeComponent() {
            this.components = new System.ComponentModel.Container();
            this.Panel1 = new Panel();
            this.lblTitulo = new Label();
            this.progreso = new ProgressBar();
            this.tmrEspera = new Timer(this.components);
            this.Panel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // Panel1
            // 
            this.Panel1.Controls.Add(this.lblTitulo);
            this.Panel1.Controls.Add(this.progreso);
            this.Panel1.Dock = DockStyle.Fill;
            this.Panel1.Location = new Point(20, 24);
            this.Panel1.Name = "Panel1";
            this.Panel1.Size = new Size(180, 88);
            this.Panel1.TabIndex = 0;
            // 
            // lblTitulo
            // 
            this.lblTitulo.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Regular);
            this.lblTitulo.ForeColor = Color.WhiteSmoke;
            this.lblTitulo.ImeMode = ImeMode.NoControl;
            this.lblTitulo.Location = new Point(8, 8);
            this.lblTitulo.Name = "lblTitulo";
            this.lblTitulo.Size = new Size(156, 32);
            this.lblTitulo.TabIndex = 33;
            this.lblTitulo.Text = "Cargando Idiomas";
            this.lblTitulo.TextAlign = ContentAlignment.MiddleCenter;
            // 
            // progreso
            // 
            this.progreso.Location = new Point(8, 48);
            this.progreso.Name = "progreso";
            this.progreso.Size = new Size(156, 32);
            this.progreso.TabIndex = 32;
            // 
            // tmrEspera
            // 
            this.tmrEspera.Enabled = true;
            this.tmrEspera.Interval = 5;
            // 
            // frmEspera
            // 
            this.AutoScaleDimensions = new SizeF(6.0f, 13.0f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(220, 136);
            this.Controls.Add(this.Panel1);
            this.FormBorderStyle = FormBorderStyle.None;
            this.Name = "frmEspera";
            this.StartPosition = FormStartPosition.Manual;
            this.Text = "frmEspera";
            this.Panel1.ResumeLayout(false);
            this.ResumeLayout(false);
            
        }
        
        internal virtual Panel Panel1 {
            get {
                return this._Panel1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Panel1 = value;
            }
        }
        
        internal virtual ProgressBar progreso {
            get {
                return this._progreso;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._progreso = value;
            }
        }
        
        internal virtual Timer tmrEspera {
            get {
                return this._tmrEspera;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = new EventHandler(this.tmrEspera_Tick);
                Timer timerVar10 = this._tmrEspera;
                if ((timerVar10 != null)) {
                    timerVar10.Tick -= handler;
                }
                this._tmrEspera = value;
                timerVar10 = this._tmrEspera;
                if ((timerVar10 != null)) {
                    timerVar10.Tick += handler;
                }
            }
        }
        
        internal virtual Label lblTitulo {
            get {
                return this._lblTitulo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._lblTitulo = value;
            }
        }
        
        private void tmrEspera_Tick(object sender, EventArgs e) {
            if ((this.progreso.Value == 20)) {
                this.tmrEspera.Enabled = false;
                this.Close();
            }
            else {
                this.progreso.Value = (this.progreso.Value + 5);
            }
        }
    }
}
namespace Bonos.My {
    using System;
    
    
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0")]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute()]
    [Microsoft.VisualBasic.HideModuleNameAttribute()]
    internal sealed class Resources {
        
        private static global::System.Resources.ResourceManager resourceMan;
        
        private static global::System.Globalization.CultureInfo resourceCulture;
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Resources.ResourceManager ResourceManager {
            get {
                if (object.ReferenceEquals(resourceMan, null)) {
                    resourceMan = new global::System.Resources.ResourceManager("Bonos.Resources", typeof(Resources).Assembly);
                }
                return resourceMan;
            }
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Globalization.CultureInfo Culture {
            get {
                return resourceCulture;
            }
            set {
                resourceCulture = value;
            }
        }
    }
}
namespace Bonos.My {
    using System.Configuration;
    using System.Runtime.CompilerServices;
    using System.Diagnostics;
    using System.ComponentModel;
    using System.CodeDom.Compiler;
    
    
    [GeneratedCode("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0")]
    [EditorBrowsable(EditorBrowsableState.Advanced)]
    internal sealed class MySettings : ApplicationSettingsBase {
        
        private static MySettings defaultInstance = ((MySettings)(Synchronized(new MySettings())));
        
        public MySettings() {
        }
        
        public static MySettings Default {
            get {
                return defaultInstance;
            }
        }
        
        [ApplicationScopedSettingAttribute()]
        [DebuggerNonUserCodeAttribute()]
        [DefaultSettingValueAttribute("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=\\\\fileshare.example\\proyecto2010\\TPV_Net\\" +
            "Principal\\Peluqueria.accdb")]
        [SpecialSettingAttribute(SpecialSetting.ConnectionString)]
        public string PeluqueriaConnectionString {
            get {
                return ((string)(this["PeluqueriaConnectionString"]));
            }
        }
        
        [ApplicationScopedSettingAttribute()]
        [DebuggerNonUserCodeAttribute()]
        [DefaultSettingValueAttribute("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=|DataDirectory|\\Informes.accdb")]
        [SpecialSettingAttribute(SpecialSetting.ConnectionString)]
        public string InformesConnectionString {
            get {
                return ((string)(this["InformesConnectionString"]));
            }
        }
    }
}
namespace Bonos.My {
    
    
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute()]
    [Microsoft.VisualBasic.HideModuleNameAttribute()]
    internal sealed class SettingsModule {
        
        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")]
        internal static global::Bonos.My.MySettings Settings {
            get {
                return global::Bonos.My.MySettings.Default;
            }
        }
    }
}
