Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("MdbCompact.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Compatta selezionato.
        '''</summary>
        Friend ReadOnly Property btnCompactTextFolder() As String
            Get
                Return ResourceManager.GetString("btnCompactTextFolder", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Compatta selezionato e sottocartelle.
        '''</summary>
        Friend ReadOnly Property btnCompactTextSubfolder() As String
            Get
                Return ResourceManager.GetString("btnCompactTextSubfolder", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Esci.
        '''</summary>
        Friend ReadOnly Property btnEsciText() As String
            Get
                Return ResourceManager.GetString("btnEsciText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Sfoglia...
        '''</summary>
        Friend ReadOnly Property btnSfogliaText() As String
            Get
                Return ResourceManager.GetString("btnSfogliaText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Sottocartelle.
        '''</summary>
        Friend ReadOnly Property cbSubFolderText() As String
            Get
                Return ResourceManager.GetString("cbSubFolderText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Dopo (KB).
        '''</summary>
        Friend ReadOnly Property dgvAfter() As String
            Get
                Return ResourceManager.GetString("dgvAfter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Prima (KB).
        '''</summary>
        Friend ReadOnly Property dgvBefore() As String
            Get
                Return ResourceManager.GetString("dgvBefore", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a File.
        '''</summary>
        Friend ReadOnly Property dgvFile() As String
            Get
                Return ResourceManager.GetString("dgvFile", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Seleziona una cartella.
        '''</summary>
        Friend ReadOnly Property fbdDescription() As String
            Get
                Return ResourceManager.GetString("fbdDescription", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Cartella.
        '''</summary>
        Friend ReadOnly Property gbFolderText() As String
            Get
                Return ResourceManager.GetString("gbFolderText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property icoMdbcompact() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("icoMdbcompact", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property imgMdbcompact() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgMdbcompact", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Seleziona una cartella prima di procedere.
        '''</summary>
        Friend ReadOnly Property msgText() As String
            Get
                Return ResourceManager.GetString("msgText", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Attenzione.
        '''</summary>
        Friend ReadOnly Property msgTitleAlert() As String
            Get
                Return ResourceManager.GetString("msgTitleAlert", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Errore.
        '''</summary>
        Friend ReadOnly Property msgTitleError() As String
            Get
                Return ResourceManager.GetString("msgTitleError", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Pronto.
        '''</summary>
        Friend ReadOnly Property statusReady() As String
            Get
                Return ResourceManager.GetString("statusReady", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a File trovati: {0}; File compattati: {1}; Spazio liberato: {2}.
        '''</summary>
        Friend ReadOnly Property statusResults() As String
            Get
                Return ResourceManager.GetString("statusResults", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Operazione in corso. Attendere.
        '''</summary>
        Friend ReadOnly Property statusWait() As String
            Get
                Return ResourceManager.GetString("statusWait", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
