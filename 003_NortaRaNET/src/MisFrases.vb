Imports GarsaNor

''' <summary>
''' Holds every on-screen text. There is one Frases group per form, plus the icono group. All
''' members are shared, so no instance is ever needed.
''' </summary>
<Serializable()> _
Public Class MisFrases
    ''' <summary>
    ''' Builds the blank copy for translators. It has the same groups and keys as Traduccion, with
    ''' every text emptied except English. The copy is marked with the language passed in, which
    ''' defaults to "es".
    ''' </summary>
    Public Shared Function Traduccion_Plantilla(Optional ByVal idioma As String = "es") As Cultura.Traduccion
        ' Each call makes a new Traduccion, so two calls return two separate objects, and blanking
        ' one copy never reaches another. The class keeps no shared fields, so nothing is cached
        ' between calls.
        Dim _traduccion As New Cultura.Traduccion
        ' This list must hold the same groups as Traduccion, in the same order. A group left out
        ' of either would be missing from the blank copy or from the running translation.
        Dim grupos() As Cultura.Frases = {MisFrases.Form1, MisFrases.icono, MisFrases.frmrep, MisFrases.frmdom, MisFrases.frmadd, MisFrases.frmclaves}
        ' All six group functions run while the array initializer is evaluated, before the loop
        ' starts. Every group therefore exists in full before any of its entries is blanked, and
        ' the array order fixes the order in which Add receives the groups.
        For Each fr As Cultura.Frases In grupos
            ' Each call to Form1, icono and the other group functions builds new Frase objects.
            ' Blanking them here leaves the texts that Traduccion returns untouched.
            For Each _frase As Cultura.Frase In fr
                ' Only six language fields are cleared. The English text is never cleared, so
                ' every entry in the blank copy keeps its key and one filled text.
                _frase.ES = ""
                ' The six assignments write six different fields, so their order among themselves
                ' has no effect. Each one overwrites whatever text the group function put into
                ' that field moments earlier.
                _frase.CA = ""
                _frase.DE = ""
                _frase.EU = ""
                _frase.FR = ""
                ' After GL is cleared, the only language text left in the entry is the one field
                ' not named in these six lines. If a language field were added to Frase, it would
                ' need its own blanking line here, or the template would keep that language's full
                ' text.
                _frase.GL = ""
            Next
            ' The whole group is added only after all of its entries have been blanked.
            _traduccion.Add(fr)
        Next
        ' Idioma is set after the groups are added. With no argument, the copy is marked "es", the
        ' same as Traduccion.
        _traduccion.Idioma = idioma
        ' The returned copy has the six groups in the array order, and every entry in them has six
        ' empty language fields. The idioma string is stored exactly as given, with no check, so
        ' an empty or unrecognised code passes straight into the returned object.
        Return _traduccion
    End Function
    ''' <summary>
    ''' Builds the full translation with all seven languages filled in and marks it as Spanish.
    ''' </summary>
    Public Shared Function Traduccion() As Cultura.Traduccion
        ' Unlike Traduccion_Plantilla, this function takes no argument and blanks nothing. Each
        ' call still builds new groups through the group functions, so callers get their own
        ' objects every time rather than a shared instance.
        Dim _traduccion As New Cultura.Traduccion
        ' Spanish is the language set on the translation used while running.
        _traduccion.Idioma = "es"
        ' Form1 is added first and is by far the largest group: menu items, labels, the update
        ' button, message texts, format strings and the names of the seven languages.
        _traduccion.Add(MisFrases.Form1)
        ' icono comes second, as it does in the Traduccion_Plantilla array. It repeats some Form1
        ' wording under its own keys.
        _traduccion.Add(MisFrases.icono)
        ' frmrep holds the texts of the error-report form, including its own "Label1" and
        ' "Button1", which do not clash with Form1's keys of the same name because they sit in a
        ' separate group.
        _traduccion.Add(MisFrases.frmrep)
        ' frmdom, frmadd and frmclaves each carry a "titulo" entry. Adding them as separate groups
        ' keeps the three different title texts apart.
        _traduccion.Add(MisFrases.frmdom)
        ' frmadd is the only group with an entry whose key is the empty string.
        _traduccion.Add(MisFrases.frmadd)
        ' frmclaves is added last, matching its last place in the Traduccion_Plantilla array. Each
        ' Add receives a Frases built moments earlier by the matching function.
        _traduccion.Add(MisFrases.frmclaves)
        ' The returned translation always holds exactly these six groups, each filled with all
        ' seven language texts as written in the group functions.
        Return _traduccion
    End Function

    ''' <summary>
    ''' Texts for the main form, covering its menus, labels and button. The group also holds message
    ''' texts whose keys, such as "msgsindoms" or "noupdt", are not control names.
    ''' </summary>
    Public Shared Function Form1() As Cultura.Frases
        ' Each Frase takes its key first, then seven texts in this order: Spanish, English,
        ' German, French, Galician, Basque, Catalan. For example, "&Aplicación", "&Application",
        ' "&Anwendung", "&Application", "&Aplicación", "&Aplikazioa", "&Aplicació".
        Dim _frases As New Cultura.Frases("Form1", _
           {New Cultura.Frase("AplicaciónToolStripMenuItem", "&Aplicación", "&Application", _
          "&Anwendung", "&Application", "&Aplicación", _
           "&Aplikazioa", "&Aplicació"), _
        New Cultura.Frase("MinimizarToolStripMenuItem1", "&Minimizar", "&Minimize", _
          "&Minimieren", "&Minimiser", "&Minimizar", _
           "&Minimizatu", "&Minimitzar"), _
        New Cultura.Frase("AyudaToolStripMenuItem", "Ayuda", "Help", _
          "Hilfe", "aider", "axudar", _
           "Laguntza", "Ajuda"), _
        New Cultura.Frase("SalirToolStripMenuItem", "Sal&ir", "Ex&it", _
          "&Verlassen", "Quitte&r", "Sa&ír", _
           "Utz&i", "sort&ir"), _
        New Cultura.Frase("DocumentaciónToolStripMenuItem", "&Documentación", "&Documentation", _
          "&Dokumentation", "&Documentation", "&Documentación", _
           "&Dokumentazioa", "&Documentació"), _
        New Cultura.Frase("ReportarErrorToolStripMenuItem", "&Reportar error", "&Report error", _
          "Fehle&r melden", "Signaler une er&reur", "&Reportar erros", _
           "Txostena er&ror", "&Reportar error"), _
        New Cultura.Frase("OpcionesToolStripMenuItem", "&Opciones", "&Options", _
          "Optionen", "les &options", "&Opcións", _
           "A&ukerak", "&Opcions"), _
        New Cultura.Frase("TiempoDeActualizaciónToolStripMenuItem", "Actualización automática", "Automatic update", _
          "Automatisches Update", "mise à jour automatique", "Actualización automática", _
           "Eguneratze automatikoa", "Actualització automàtica"), _
        New Cultura.Frase("AlInicioToolStripMenuItem", "Inicio", "Startup", _
          "Initiation", "initiation", "Inicio", _
           "Hastapena", "Inici"), _
        New Cultura.Frase("IdiomaToolStripMenuItem", "Idioma", "Language", _
          "Sprache", "langue", "linguaxe", _
           "Hizkuntza", "Idioma"), _
        New Cultura.Frase("MinimizarToolStripMenuItem", "Minimizar", "Minimize", _
          "Minimieren", "Minimiser", "Minimizar", _
           "Minimizatu", "Minimitzar"), _
        New Cultura.Frase("ActualizarDominiosToolStripMenuItem", "Actualizar dominios", "Update domains", _
          "AktualisierenDomains", "Recharger domaines", "actualizar dominios", _
      "birkargatu domeinuak", "actualitzar dominis"), _
        New Cultura.Frase("IniciarConWindowsToolStripMenuItem", "Iniciar con Windows", "Start with Windows", _
          "Mit Windows starten", "Démarrer avec Windows", "Iniciar con Windows", _
           "Hasi Windows-ekin", "Iniciar amb Windows"), _
        New Cultura.Frase("DesactivadoToolStripMenuItem", "Desactivado", "Disabled", _
          "deaktiviert", "Désactivé", "fóra", _
           "Desaktibatuta", "Désactivé"), _
        New Cultura.Frase("Cada5MinutosToolStripMenuItem", "Cada 5 Minutos", "Every 5 minutes", _
          "Alle 5 Minuten", "Chaque 5 minutes", "Cada 5 minutos", _
           "5 minutuak", "Cada 5 minuts"), _
           New Cultura.Frase("Cada10MinutosToolStripMenuItem", "Cada 15 Minutos", "Every 15 minutes", _
          "Alle 15 Minuten", "Chaque 15 minutes", "Cada 15 minutos", _
           "15 minutuak", "Cada 15 minuts"), _
        New Cultura.Frase("CadaToolStripMenuItem", "Cada 30 Minutos", "Every 30 minutes", _
          "Alle 30 Minuten", "Chaque 30 minutes", "Cada 30 minutos", _
           "30 minutuak", "Cada 30 minuts"), _
        New Cultura.Frase("Cada60MinutosToolStripMenuItem", "Cada 60 Minutos", "Every 60 minutes", _
          "Alle 60 Minuten", "Chaque 60 minutes", "Cada 60 minutos", _
           "60 minutuak", "Cada 60 minuts"), _
        New Cultura.Frase("DatosToolStripMenuItem", "Datos", "Data", _
          "Daten", "Données", "Datos", _
           "Datu", "Dades"), _
        New Cultura.Frase("ClavesAPIToolStripMenuItem", "Claves API", "API keys", _
          "API Keys", "Clés API", "Chaves API", _
           "API Keys", "Claus API"), _
        New Cultura.Frase("DominiosToolStripMenuItem", "Dominios", "Domains", _
          "Domains", "domaines", "Dominios", _
           "Domeinuak", "Dominis"), _
        New Cultura.Frase("lb_miip", "IP actual : ", "current IP : ", _
          "Aktuelle IP : ", "IP actuelle : ", "IP actual : ", _
           "Oraingo IP :", "IP actual : "), _
        New Cultura.Frase("Label1", "Última actualización : ", "Last update : ", _
          "Zuletzt aktualisiert : ", "Dernière mise à jour : ", "Última actualización : ", _
           "Azken eguneratzea : ", "Última actualització : "), _
        New Cultura.Frase("msgsindoms", "No has añadido dominios que actualizar" & vbCrLf & "Añade un nuevo dominio desde el formulario siguiente.", "You have not added domains to update" & vbCrLf & "Adds a new domain from the form below.", _
          "Sie haben keine Domains hinzugefügt, um zu aktualisieren" & vbCrLf & "Fügt eine neue Domäne aus dem Formular unten.", "Vous n'avez pas ajouté de domaines pour mettre à jour" & vbCrLf & "Ajoute un nouveau domaine de la forme ci-dessous.", "Non engadiu dominios para actualizar" & vbCrLf & "Engade un novo dominio dende o formulario seguinte.", _
          "Ez duzu gehitu domeinuak eguneratu" & vbCrLf & "Beheko formularioa domeinu berri bat gehitzen du.", "No has afegit dominis d'actualitzar" & vbCrLf & "Afegeix un nou domini des del formulari següent."), _
        New Cultura.Frase("msgsindomstit", "Sin dominios que actualizar", "No domains to update", "Es wird kein Update-Domains", "Pas de mise à jour des domaines", "Permitiu dominios", "Domeinuak gaituta izan", "Sense dominis que actualitzar."), _
        New Cultura.Frase("sindomsact", "Sin dominios habilitados", "No domains to update", "Es ermöglichte Domains", "Pas de mise à jour des domaines", "Permitiu dominios", _
          "Domeinuak gaituta izan", "Sense dominis habilitats"), _
        New Cultura.Frase("domshab", " dominios habilitados", " enabled domains", _
          " Domänen aktiviert", " domaines activé", " dominios activado", _
           "domeinuak gaituta", "dominis habilitats"), _
        New Cultura.Frase("aact", "Actualización automática : ", "Automatic update : ", _
          "Automatisches Update : ", "mise à jour automatique : ", "Actualización automática : ", _
           "Eguneratze automatikoa : ", "actualització automàtica : "), _
        New Cultura.Frase("everymins", "Cada {1} minutos", "Every {1} minutes", _
          "Alle {1} Minuten", "Chaque {1} minutes", "Cada {1} minutos", _
           "{1} minutuak", "Cada {1} minuts"), _
        New Cultura.Frase("desact", "Desactivada", "Disabled", _
          "ab", "Désactivé", "fóra", _
           "Desaktibatua", "desactivada"), _
        New Cultura.Frase("lastupdt", "Última actualización : ", "Last update : ", _
          "Zuletzt aktualisiert : ", "Dernière mise à jour : ", "Última actualización : ", _
           "Azken eguneratzea : ", "Última actualització : "), _
        New Cultura.Frase("allhostup", "Todos los hosts se han actualizado.", "All hosts updated", _
          "Alle Gastgeber sind aktualisiert worden.", "Tous les hôtes ont été mis à jour.", "Todos os hosts foron actualizados.", _
           "Ostalari guztiak eguneratu dira.", "Tots els hosts s'han actualitzat."), _
        New Cultura.Frase("domsactu", "Dominios actualizados", "Domains updated", _
         "Domains aktualisiert", "domaines mise à jour", "dominios actualizada", _
          "Domeinuak eguneratu", "dominis actualitzats"), _
        New Cultura.Frase("noupdt", "No se ha podido actualizar el dominio.{0}Mensaje de error : {0}{1}", "Unable to update the domain.{0} error message: {0}{1}", _
          "Unfähig, die Domain zu aktualisieren{0} Fehlermeldung: {0}{1}", "Impossible de mettre à jour le domain.{0} Message d'erreur: {0}{1}", "Non se pode actualizar o dominio.{0} Mensaxe de erro: {0}{1}", _
           "Ezin da eguneratu.{0} Errore mezua: {0}{1}", "No s'ha pogut actualitzar el domini.{0} missatge d'error: {0}{1}"), _
         New Cultura.Frase("noupdtit", "Error actualizando {0}", "Error updating {0}", _
         "Fehler beim Aktualisieren {0}", "Erreur mise à jour {0}", "erro ao actualizar {0}", _
          "Errorea eguneratzeko {0}", "error actualitzant {0}"), _
        New Cultura.Frase("iprentit", "Renovación de IP local", "Renewal of local IP", _
          "Erneuerung der lokale IP", "Renouvellement de IP locale", "Renovación de IP local", _
           "IP tokiko berritzea", "Renovació d'IP local"), _
      New Cultura.Frase("exportit", "Exportar dominios", "Export domains", _
          "ExportDomänen", "domaines d'exportation", "Exportar dominios", _
           "Export domeinuak", "Exporta dominis"),
      New Cultura.Frase("addkey1", "Introduce el nombre de usuario:", "Enter your username:", _
          "Geben Sie den Benutzernamen:", "Entrez le nom d'utilisateur:", "Escriba o nome de usuario:", _
           "Idatzi erabiltzaile-izena:", "Introdueix el nom d'usuari:"),
      New Cultura.Frase("addkey2", "Nombre de usuario", "UserName", _
          "Benutzername", "Nom d'utilisateur", "Nome de usuario", _
           "Erabiltzaile-izena", "Nom d'usuari"),
      New Cultura.Frase("addkey3", "Introduce tu clave API:", "Enter your API key:", _
          "Geben Sie Ihren API Key", "Entrez votre clé API:", "Introduza a súa chave da API:", _
           "Idatzi zure API gakoa:", "Introdueix el teu clau API:"),
      New Cultura.Frase("addkey4", "Clave API", "API key", _
          "API Key", "API Key", "API Key", _
           "API Key", "clau API"),
      New Cultura.Frase("versionn", "&Versión", "&Version", _
          "&Version", "&Version", "&Versión", _
           "&Bertsioa", "&Versió"),
      New Cultura.Frase("CastellanoToolStripMenuItem", "Castellano", "Spanish", _
          "Kastilisch", "Castillan", "Castelá", _
           "Gaztelania", "Castellà"),
       New Cultura.Frase("InglésToolStripMenuItem", "Inglés", "English", _
          "Englisch", "Anglais", "inglés", _
           "Ingelesa", "Anglès"),
       New Cultura.Frase("gallego", "Gallego", "Galician", _
          "Galizischen", "Galice", "Galego", _
          "Galiziako", "Gallec"),
       New Cultura.Frase("frances", "Francés", "French", _
          "Französisch", "Français", "francés", _
          "Frantziako", "Francès"),
       New Cultura.Frase("vasco", "Vasco", "Basque", _
          "Baskische", "Basque", "Éuscaro", _
          "Euskal", "Basc"),
       New Cultura.Frase("aleman", "Alemán", "German", _
          "Deutsch", "Allemand", "Alemán", _
          "Alemanatik", "alemany"),
        New Cultura.Frase("catalan", "Catalán", "Catalan", _
          "Katalanisch", "Catalan", "Catalan", _
          "Katalana", "Català"),
        New Cultura.Frase("addkey5", "obtenla en https://www.telvoro.com/admin/account/apikey/", "Get it in https://www.telvoro.com/admin/account/apikey/", "Holen Sie https://www.telvoro.com/admin/account/apikey/", "Get it sur https://www.telvoro.com/admin/account/apikey/", "obtelo https://www.telvoro.com/admin/account/apikey/", "Lor ezazu https://www.telvoro.com/admin/account/apikey/", "obtenla en https://www.telvoro.com/admin/account/apikey/"), _
         New Cultura.Frase("Button1", "Actualizar ahora", "Update now", "Jetzt aktualisieren", "Mettre à jour maintenant", "actualiza Agora", "Eguneratu orain", "actualitzar ara")})
        ' The group name passed to the constructor matches the function name, which is true of
        ' every group in this class. Several texts contain format slots that must survive any
        ' rewording: "noupdtit" uses {0}, "noupdt" uses {0} twice and {1} once, and "everymins"
        ' uses only {1}, with no {0}. For example, with A in slot {0} and B in slot {1}, the
        ' Spanish "noupdt" reads "No se ha podido actualizar el dominio.AMensaje de error : AB",
        ' and "everymins" with 15 in slot {1} reads "Cada 15 minutos". Some entries end a line
        ' with a bare comma and no underscore, which relies on implicit line continuation after a
        ' comma.
        Return _frases
    End Function
    ''' <summary>
    ''' Texts for the frmrep form. Its key "Label1" is separate from Form1's "Label1" because they
    ''' belong to different groups.
    ''' </summary>
    Public Shared Function frmrep() As Cultura.Frases
        ' Label1 joins two sentences with vbCrLf in every language, so it always shows on two
        ' lines. "charsres" starts with a space in most languages. That space is part of the text,
        ' not padding.
        Dim _frases As New Cultura.Frases("frmrep", _
         {New Cultura.Frase("Label3", "Enviar a : ", "Send to : ", _
          "senden an : ", "Envoyer à : ", "Enviar a : ", _
           "bidali : ", "Envia-ho a"), _
        New Cultura.Frase("Label1", "Escribe a PellaNia acerca de errores en la aplicación." + vbCrLf + "Estos reportes se tendrán muy en cuenta y se intentará solucionar en la próxima actualización.", "Write to PellaNia about errors in the application." + vbCrLf + "These reports will be taken in mind and will try to solve in the next update.", _
          "Schreiben Sie an PellaNia über Fehler in der Anwendung." + vbCrLf + "Diese Berichte werden in Betracht gezogen werden und versuchen, im nächsten Update zu lösen.", "Ecrire à PellaNia sur les erreurs dans l'application." + vbCrLf + "Ces rapports seront pris en compte et essayer de résoudre dans la prochaine mise à jour.", "Escrito PellaNia sobre erros na aplicación." + vbCrLf + "Estes informes serán tidos en conta e tentar resolver a próxima actualización.", _
          "Idatzi PellaNia aplikazioan akatsik buruz." + vbCrLf + "Txosten horiek kontuan hartuko dira, eta saiatu hurrengo eguneraketan konpontzeko.", "Escriu a PellaNia sobre errors en l'aplicació." + vbCrLf + "Aquests informes es tindran molt en compte i s'intentarà solucionar en la propera actualització."), _
        New Cultura.Frase("Label1_2", "Escribe a TelvoRo acerca de errores con el servicio.", "Write to Telvoro about errors in the service.", "Schreiben Sie an TelvoRo über Fehler mit dem Service.", "Ecrire à TelvoRo sur les erreurs avec le service.", "Escrito TelvoRo sobre os erros co servizo.", _
          "Idatzi nahi TelvoRo zerbitzuan akatsak buruz.", "Escriu a TelvoRo sobre errors amb el servei."), _
        New Cultura.Frase("Button1", "Enviar", "Send", _
          "senden", "Envoyer", "Enviar", _
           "Bidali", "Enviar"), _
        New Cultura.Frase("charsres", " carácteres restantes", " remaining characters", _
          "restlichen Zeichen", "caractères restants", " caracteres restantes", _
           " gainerako pertsonaiak", " caràcters restants")})
        ' The five keys here are Label3, Label1, Label1_2, Button1 and charsres. Label1_2 is a
        ' separate key from Label1, so the two report texts are stored and changed independently.
        ' As in the menu texts, an & inside a text is part of the string itself. Where it appears,
        ' it marks the access-key letter of a WinForms item, and that letter can differ per
        ' language, for example "Sal&ir" against "&Verlassen".
        Return _frases
    End Function
    ''' <summary>
    ''' Texts for the icono group, which both Traduccion and Traduccion_Plantilla place second,
    ''' right after Form1. Besides menu items, it holds a short offline text, "sinconexiont", and a
    ''' long two-line offline message, "sinconexion".
    ''' </summary>
    Public Shared Function icono() As Cultura.Frases
        ' "ActualizarDominiosToolStripMenuItem" appears here and in Form1. The Salir and
        ' Documentación texts are also repeated, under keys ending in "1". Each group holds its
        ' own copy, so a change in wording has to be made in both groups.
        Dim _frases As New Cultura.Frases("icono", _
           {New Cultura.Frase("MostrarToolStripMenuItem", "&Mostrar", "&Show", _
          "&Zeigen", "&Montrer", "A&mosar", _
           "Erakut&si", "&Mostra"), _
        New Cultura.Frase("DocumentaciónToolStripMenuItem1", "&Documentación", "&Documentation", _
          "&Dokumentation", "&Documentation", "&Documentación", _
           "&Dokumentazioa", "&Documentació"), _
        New Cultura.Frase("CopiarIPToolStripMenuItem", "&Copiar IP", "&Copy IP", _
          "&Copy IP", "&Copiez IP", "&Copia IP", _
           "&Kopiatu IP", "&Copiar IP"), _
        New Cultura.Frase("ActualizarDominiosToolStripMenuItem", "Actualizar dominios", "Update domains", _
          "AktualisierenDomains", "Recharger domaines", "actualizar dominios", _
      "birkargatu domeinuak", "actualitzar dominis"), _
        New Cultura.Frase("SalirToolStripMenuItem1", "Sal&ir", "Ex&it", _
          "&Verlassen", "Quitte&r", "Sa&ír", _
           "Utz&i", "sort&ir"), _
        New Cultura.Frase("sinconexiont", "Sin conexión", "Offline", _
          "Offline", "Hors ligne", "Desconectado", _
           "Offline", "Sense connexió"), _
        New Cultura.Frase("sinconexion", "No se pueden actualizar los dominios porque no dispones de internet!" + vbCrLf + _
                          "Si tienes pensado trabajar sin conexión, deshabilita los dominios para dejar de recibir este aviso; en caso contrario se continuará la rutina habitual", _
                          "Unable to update the domains because you do not have internet!" + vbCrLf + _
                          "If you plan to work offline, you disable the domains to stop receiving this notice, otherwise we will continue the normal routine", _
                          "Kann die Domains zu aktualisieren, da Sie nicht über Internet!" + vbCrLf + _
                          "Wenn Sie offline arbeiten möchten, deaktivieren Sie die Domänen nicht mehr erhalten diese Mitteilung, ansonsten werden wir auch weiterhin die normale Routine", _
                          "Impossible de mettre à jour les domaines parce que vous n'avez pas internet!" + vbCrLf + _
                          "Si vous envisagez de travailler en mode déconnecté, vous désactivez les domaines de cesser de recevoir cet avis, sinon nous allons continuer la routine normale", _
                          "Non se pode actualizar os ámbitos, porque non ten internet!" + vbCrLf + _
                          "Se quere traballar fóra de liña, vostede desactivar os dominios para deixar de recibir este aviso, se non, imos seguir a rutina normal", _
                          "Ezin da ez baduzu domeinuak eguneratu ez delako internet!" + vbCrLf + _
                          "Lineaz kanpo lan egiteko asmoa baduzu baduzu, domeinuak automatikoa desaktibatu egiten duzu, iragarki hau jaso eta gelditzeko, bestela normal errutina jarraitu egingo dugu", _
                          "No es poden actualitzar els dominis perquè no disposes d'internet!" + vbCrLf + _
                          "Si tens pensat treballar sense connexió, deshabilita els dominis per deixar de rebre aquest avís, i si no es aixì continuarà la rutina habitual")})
        ' Each "sinconexion" text is joined with + around vbCrLf. Between two String values in
        ' Visual Basic, + concatenates just as & does in Form1, so every language gets exactly two
        ' lines.
        Return _frases
    End Function
    Public Shared Function frmdom() As Cultura.Frases
        ' The key "titulo" is also used in frmadd and frmclaves. Each group gives it a different
        ' text, so an entry is identified by group and key together, not by key alone.
        Dim _frases As New Cultura.Frases("frmdom", _
           {New Cultura.Frase("ColumnHeader1", "Dominio", "Domain", _
          "Domains", "Domaine", "Dominio", _
           "Domeinuak", "Domini"), _
        New Cultura.Frase("ColumnHeader3", "Habilitado", "Enabled", _
          "Aktiviert", "Activé", "habilitado", _
           "gaituta", "Habilitat"), _
        New Cultura.Frase("ColumnHeader2", "Id Clave API", "API key's Id", _
          "API-Key Id", "API Key Id", "API Key Id", _
           "API Key ID", "Aneu Clau API"), _
        New Cultura.Frase("titulo", "Mis dominios", "My domains", _
          "Meine Domains", "Mes domaines", "Os meus dominios", _
           "Nire domeinuak", "Els meus dominis"), _
        New Cultura.Frase("bt_hab", "Habilita la actualización automática", "Enables automatic update", _
          "Automatische Aktualisierung", "Permet mise à jour automatique", "Permite actualizacións automáticas", _
           "Gaitzen automatikoki eguneratzen", "Habilita l'actualització automàtica"), _
        New Cultura.Frase("bt_Add", "Añadir nuevo dominio", "Add new domain", _
          "Neue Domain hinzufügen", "Ajouter nouveau domaine", "Engadir novo dominio", _
           "Gehitu berri domeinu", "Afegir nou domini"), _
        New Cultura.Frase("bt_des", "Deshabilita la actualización automática", "Disable automatic update", _
          "Deaktivieren Sie die automatische Aktualisierung", "Désactiver mise à jour automatique", "Desactiva a actualización automática", _
           "Desgaitu automatikoki eguneratzen", "Deshabilita l'actualització automàtica"), _
        New Cultura.Frase("bt_Edt", "Edita el dominio seleccionado", "Edit the selected domain", _
          "Bearbeiten Sie den ausgewählten Domain", "Modifier le domaine sélectionné", "Edita o dominio seleccionado", _
           "Editatu hautatutako domeinu", "Edita el domini seleccionat"), _
        New Cultura.Frase("bt_remv", "Elimina el dominio seleccionado", "Deletes the selected domain", _
          "Löscht die ausgewählte Domäne", "Supprime le domaine choisi", "Exclúe o ámbito seleccionado", _
           "Ezabatzen Hautatutako domeinua", "Elimina el domini seleccionat"), _
        New Cultura.Frase("bt_ver", "Visita la web http:// dominio :80", "Visit site http:// domain :80 ", _
          "Besuchen Sie http:// Domain: 80", "Visitez domaine http://: 80", "Visita o dominio http://: 80", _
           "Bisitatu http://-domeinuaren: 80", "Visiteu el web http:// domini: 80")})
        ' The entries are listed ColumnHeader1, ColumnHeader3, ColumnHeader2. The array keeps that
        ' order, so anything that walks this group with For Each, as Traduccion_Plantilla does,
        ' meets them in that order rather than in numeric order.
        Return _frases
    End Function
    ''' <summary>
    ''' Texts for frmadd: the title, two labels, two buttons, two short messages ("credunas" and
    ''' "nominc"), and a long help text. The keys "Label1" and "Button1" also occur in other groups
    ''' but are kept apart here by the group name "frmadd".
    ''' </summary>
    Public Shared Function frmadd() As Cultura.Frases
        ' Label1 has the same text, "Host", in all seven languages. Each language still needs its
        ' own entry so that no column is left empty.
        Dim _frases As New Cultura.Frases("frmadd", _
             {New Cultura.Frase("titulo", "Añadir dominio", "Add domain", _
          "Domain hinzufügen", "Ajouter de domaine", "engadir dominio", _
           "Gehitu domeinu", "Afegir domini"), _
        New Cultura.Frase("Label1", "Host", "Host", _
          "Host", "Host", "Host", _
           "Host", "Host"), _
        New Cultura.Frase("Label2", "Autentificación", "authentication", _
          "Authentifizierung", "Authentification", "Identificación", _
           "Autentifikazio", "Autentificació"), _
        New Cultura.Frase("Button1", "Añadir", "Add", _
          "hinzufügen", "Ajouter", "Engadir", _
           "Gehitu", "Afegir"), _
        New Cultura.Frase("Button3", "Cancelar", "Cancel", _
          "Stornieren", "Annuler", "Cancelar", _
           "Bertan behera utzi", "Cancel·lar"), _
        New Cultura.Frase("credunas", "credenciales no asignadas", "credentials assigned", _
          "Anmeldeinformationen zugeordnet", "pouvoirs attribués", "credenciais atribuídas", _
           "kredentzialak esleitutako", "credencials no assignades"), _
         New Cultura.Frase("nominc", "Nombre de dominio incorrecto", "Incorrect Domain Name", _
         "Falsche Domain Name", "Nom de domaine incorrect", "Nome de dominio incorrecto", _
         "Domain Name okerra", "Nom de domini incorrecte"), _
        New Cultura.Frase("", "Introduce el nombre host del dominio, por ejemplo telvoro.com" + vbCrLf + _
                          "Asigna las credenciales a usar seleccionando el nombre de usuario o añadiendo una nueva identidad pulsando el botón añadir" + vbCrLf + _
                          "", "Enter the hostname of the domain, for example telvoro.com" + vbCrLf + _
                          "Assign the credentials to use by selecting the user name or add a new identity by pressing the add button" + vbCrLf, _
                          "Geben Sie den Hostnamen des Domain, zum Beispiel telvoro.com" + vbCrLf + _
                          "Weisen Sie die Anmeldeinformationen an, indem Sie den Benutzernamen oder das Hinzufügen einer neuen Identität, indem Sie die Schaltfläche Hinzufügen verwenden", _
                          "Entrez le nom d'hôte du domaine, par exemple telvoro.com" + vbCrLf + _
                          "Attribuer des pouvoirs à utiliser en sélectionnant le nom d'utilisateur ou l'ajout d'une nouvelle identité en appuyant sur le bouton d'ajout", _
                          "Introduza o nome da máquina do dominio, por exemplo telvoro.com" + vbCrLf + _
                          "Asignar as credenciais a utilizar, seleccionando o nome de usuario ou a adición de unha nova identidade, premendo o botón Engadir", _
                          "Idatzi domeinu ostalari-izena, adibidez telvoro.com" + vbCrLf + _
                          "Esleitu erabiltzaile izena hautatuz edo identitate berria gehitu add botoia erabili kredentzialak", _
                          "Introdueix el nom host del domini, per exemple telvoro.com" + vbCrLf + _
                          "Assigna les credencials a usar seleccionant el nom d'usuari o afegint una nova identitat prement el botó afegir")})
        ' The last entry in the array is the only one in the whole class whose key is the empty
        ' string. Its seven texts each join two sentences with vbCrLf using +. The Spanish and
        ' English texts go on past the second sentence, the Spanish with another vbCrLf plus an
        ' empty string and the English with a trailing vbCrLf.
        Return _frases
    End Function
    ''' <summary>
    ''' Texts for the frmclaves form. "bt_remv" speaks of keys in the plural, matching a list that
    ''' can have several selected items.
    ''' </summary>
    Public Shared Function frmclaves() As Cultura.Frases
        ' The Catalan texts here differ from the others ("Claus API", "Clau API"). The other six
        ' languages share the English wording for the key columns and title.
        Dim _frases As New Cultura.Frases("frmclaves", _
          {New Cultura.Frase("ColumnHeader1", "Usuario", "User", _
         "Benutzer", "Utilisateur", "Usuario", _
          "Erabiltzaileak", "Usuari"), _
       New Cultura.Frase("ColumnHeader2", "Clave API", "Api key", _
          "Api key", "Api key", "Api key", _
          "Api key", "Clau API"), _
       New Cultura.Frase("titulo", "Claves API", "API keys", _
          "API keys", "API keys", "API keys", _
          "API keys", "Claus API"), _
       New Cultura.Frase("bt_add", "Añadir clave API", "Add API key", _
       "Hinzufügen API Key", "Ajouter une clé API", "engadir clave da API", "API Key gehitu", "afagir clau API"), _
       New Cultura.Frase("bt_remv", "Elimina las claves seleccionadas", "Deletes the selected keys", _
       "Löscht die markierten Tasten", "Supprime les clés sélectionnées", "Exclúe as claves seleccionadas", "Ezabatzen hautatutako gakoak", "Elimina les claus seleccionades")})
        ' This group spells its add key "bt_add", while frmdom uses "bt_Add". Each group keeps its
        ' own spelling, and nothing in this class makes the two keys agree. Its five entries are
        ' the two column headers, the title, and the add and remove texts.
        Return _frases
    End Function
End Class
