''' <summary>
''' Holds the program's visible text (menu labels, captions, prompts, result labels and table
''' headers) as public module-level arrays, one array per phrase. Each one-dimensional array holds
''' the same phrase in Spanish, French, English and Dutch at indexes 0 to 3. The two-dimensional
''' tables keep that language order in their first dimension and put a fixed set of columns or help
''' lines in the second. Because the fields belong to a Module, they exist once for the whole
''' process and any code can reach them without qualification. Getting a text is an array lookup
''' with the language index, so adding a language means adding one element to every array and one
''' row to every table, in the same position everywhere.
''' </summary>
Module Modulo_Idiomas
    ''' <summary>
    ''' The language index picks the element: Local_Texto(3) gives "Lokaal", while indexes 0 to 2
    ''' all give "Local". An index below 0 or above 3 raises IndexOutOfRangeException rather than
    ''' falling back to another language, so any index used with these arrays has to stay in that
    ''' range.
    ''' </summary>
    Public Local_Texto() As String = {"Local", "Local", "Local", "Lokaal"}
    ''' <summary>
    ''' Impulsion_Texto and Retorno_Texto name the two sides of the air handling, supply and return.
    ''' The same pair recurs further down in the unit, detail and error texts, so a change of
    ''' wording here has to be repeated in those arrays.
    ''' </summary>
    Public Impulsion_Texto() As String = {"Impulsión", "Soufflage", "Air supply", "Luchttoevoer"}
    Public Retorno_Texto() As String = {"Retorno", "Reprise", "Air return", "Luchtterugname"}
    Public Geometria_Texto() As String = {"Geometría", "Géométrie", "Geometry", "Geometrie"}
    Public Idioma_Texto() As String = {"Idioma", "Langue", "Language", "Taal"}
    Public Imprimir_Texto() As String = {"Imprimir", "Imprimer", "Print", "Afdrukken"}
    Public Parametros_Texto() As String = {"Parámetros", "Paramètres", "Settings", "Parameters"}
    ''' <summary>
    ''' Normal_Texto and Completo_Texto are two alternatives, and Completo_Texto holds "Extended" in
    ''' English. Titulo_InformeNomral and Titulo_InformeAmpliado below carry the same pair as report
    ''' names.
    ''' </summary>
    Public Normal_Texto() As String = {"Normal", "Normal", "Normal", "Normaal"}
    Public Completo_Texto() As String = {"Ampliado", "Détaillé", "Extended", "Uitgebreid"}
    ''' <summary>
    ''' Holds the same four strings as TextoCambiarLocal. They are separate arrays, so editing one
    ''' leaves the other unchanged and the two captions can drift apart.
    ''' </summary>
    Public Ver_Local_Texto() As String = {"Cambiar local", "Changer de local", "Change local", "Veranderen lokaal"}
    Public Validar_Local_Texto() As String = {"Validar", "Valider", "Validate", "Valideren"}
    ''' <summary>
    ''' Unlike the captions around it, each entry joins its words with an underscore instead of a
    ''' space, so the value contains no spaces; index 2 gives "New_Project".
    ''' </summary>
    Public Nombre_Nuevo_Proyecto() As String = {"Nuevo_Proyecto", "Nouveau_Projet", "New_Project", "Nieuw_Project"}
    ''' <summary>
    ''' A full question rather than a label: each entry ends in a question mark and can stand alone
    ''' as the text of a save prompt.
    ''' </summary>
    Public Aviso_Guardar() As String = {"Quiere guardar los cambios en el proyecto actual?", "Voulez-vous sauvegarder le projet en cours?", "Do you want to save current project?", "Wilt u het huidige project opslaan?"}
    Public TextoGuardar() As String = {"Guardar", "Sauvegarder", "Save", "Opslaan"}
    Public TextoGuardarComo() As String = {"Guardar como", "Sauvegarder sous", "Save as", "Opslaan als"}
    Public TextoNuevo() As String = {"Nuevo", "Nouveau projet", "New", "Nieuw"}
    Public TextoAbriro() As String = {"Abrir", "Ouvrir", "Open", "Openen"}
    Public TextoProyecto() As String = {"Editar proyecto", "Éditer le projet", "Edit project", "Project bewerken"}
    Public TextoImprimirProyecto() As String = {"Resumen del proyecto", "Résumé du projet", "Project summary", "Samenvatting van het proyect"}
    Public TextoCambiarLocal() As String = {"Cambiar local", "Changer de local", "Change local", "Veranderen lokaal"}
    Public TituloEspecificacion() As String = {"Listado de material", "Liste de matériel", "Material list", "Materiaallijst"}
    Public TextoImprimirProyectoCompleto() As String = {"Proyecto completo", "Projet complet", "Entire project", "Entire project"}
    Public TextoVer() As String = {"Ver", "Voir", "View", "Zien"}
    ''' <summary>
    ''' TextoSinZonas and TextoConZonas describe the two project structures, without zones and with
    ''' zones. MensajeAvisoZonas below is the confirmation worded for removing the zone
    ''' classification.
    ''' </summary>
    Public TextoSinZonas() As String = {"Proyecto sencillo (Sin Zonas)", "Projet simple (Sans Zone)", "Simple Project (Without Zone)", "Eenvoudig Project (Zonder Zones)"}
    Public TextoConZonas() As String = {"Proyecto Multi-Zonas", "Projet Multi-Zones", "Multi-Zone Project", "Project met multi-zones"}
    Public TextoAddZona() As String = {"Añadir Nueva Zona", "Ajouter Nouvelle Zone", "Add New Zone", "Nieuwe Zone Toevoegen"}
    Public TextoAddLocal() As String = {"Añadir Nuevo Local", "Ajouter Nouveau Local", "Add New Local", "Nieuw lokaal toevoegen"}
    Public TextoBorrar() As String = {"Eliminar", "Eliminer", "Delete", "Verwijderen"}
    ''' <summary>
    ''' TextoSubir and TextoBajar are a matched pair for moving an item up or down one place; the
    ''' Dutch entries are full phrases rather than single words.
    ''' </summary>
    Public TextoSubir() As String = {"Subir", "Monter", "Move Up", "Naar boven brengen"}
    Public TextoBajar() As String = {"Bajar", "Descendre", "Move Down", "Naar beneden brengen"}
    Public TextoRenombrar() As String = {"Cambiar nombre", "Changer de nom", "Rename", "Naam wijzigen"}
    Public TextoCortar() As String = {"Cortar", "Couper", "Cut", "Knippen"}
    Public TextoCopiar() As String = {"Copiar", "Copier", "Copy", "Kopiëren"}
    Public TextoPegar() As String = {"Pegar", "Coller", "Paste", "Plakken"}
    ''' <summary>
    ''' Three arrays in this module share the meaning of validating: this one, Validar_Local_Texto
    ''' and Texto_Validar. They are independent, so each caption has to be changed on its own.
    ''' </summary>
    Public TextoValidar() As String = {"Validar Selección", "Valider Sélection", "Validate Selection", "Selectie Bevestigen"}
    Public MensajeAvisoZonas() As String = {"Confirma que quiere eliminar la clasificación por zonas?", "Confirmez-vous que vous souhaitez éliminer la classification par zone?", "Please confirm you want to delete classification with zone", "Gelieve te bevestigen dat u de klassificatie met zones wilt verwijderen"}

    'Idioma Textos Graficos
    Public IsoTexto() As String = {"Curvas", "Graphiques", "Grafics", "Grafieken"}
    ''' <summary>
    ''' SeccionTexto, XZ_Texto and YZ_Texto each hold the fixed section name "A-A" inside every
    ''' string, so a different cut name would need new strings rather than a parameter.
    ''' </summary>
    Public SeccionTexto() As String = {"Corte A-A", "Coupe A-A", "Section A-A", "Sectie A-A"}
    ''' <summary>
    ''' XZ_Texto reads as a row and YZ_Texto as a column in every language, matching the row and
    ''' column captions used for geometry further down.
    ''' </summary>
    Public XZ_Texto() As String = {"Fila A-A", "File A-A", "Row A-A", "Rij A-A"}
    Public YZ_Texto() As String = {"Columna A-A", "Colonne A-A", "Column A-A", "Kolom A-A"}
    Public Escala_Texto() As String = {"Escala", "Échelle", "Scale", "Schaal"}

    'Texto Datos Locales
    Public Absorpcion_Baja() As String = {"Baja", "Basse", "Low", "Laag"}
    ''' <summary>
    ''' Together with Absorpcion_Baja on the line above, Absorpcion_Media, Absorpcion_Alta and
    ''' Absorpcion_Personalizada form an ordered set of four choices: low, medium, high and user
    ''' defined. The columns of Texto_AyudaAbsorpcionLocal keep that same order.
    ''' </summary>
    Public Absorpcion_Media() As String = {"Media", "Moyenne", "Medium", "Medium"}
    Public Absorpcion_Alta() As String = {"Alta", "Élevée", "High", "Hoog"}
    Public Absorpcion_Personalizada() As String = {"Personalizada", "Personnalisée", "User defined", "Gepersonaliseerd"}
    ''' <summary>
    ''' The four Texto_Columna_* arrays are column headers. Texto_Columna_NivelSonoro puts the unit
    ''' dB(A) inside the header text, so the cells under it would hold bare numbers.
    ''' </summary>
    Public Texto_Columna_Norma() As String = {"Norma", "Norme", "Standard", "Norm"}
    Public Texto_Columna_Temporada() As String = {"Temporada", "Saison", "Season", "Seizoen"}
    Public Texto_Columna_Velocidad() As String = {"Velocidad Residual", "Vitesse résiduelle", "Residual velocity", "Residuele snelheid"}
    Public Texto_Columna_NivelSonoro() As String = {"Nivel sonoro máx. dB(A)", "Niveau sonore max dB(A)", "Max. acoustic level dB(A)", "Max. Geluidsniveau dB(A)"}
    Public Texto_DatosAdicionalesLocal() As String = {"Datos adicionales", "Données supplémentaires", "More datas", "Bijkomende gegevens"}
    ''' <summary>
    ''' Texto_Dimensiones, Texto_ProfundidadLocal, Texto_AnchuraLocal and Texto_AlturaLocal cover
    ''' the three room dimensions. In English the depth is worded as "Length".
    ''' </summary>
    Public Texto_Dimensiones() As String = {"Dimensiones del local", "Dimensions du local", "Room size", "Room size"}
    Public Texto_CaracteristicasLocal() As String = {"Características del local", "Caractéristiques du local", "Local caracteristics", "Eigenschappen van het lokaal"}
    Public Texto_NombreLocal() As String = {"Nombre", "Nom", "Name", "Naam"}
    Public Texto_ProfundidadLocal() As String = {"Profundidad", "Profondeur", "Length", "Diepte"}
    Public Texto_AnchuraLocal() As String = {"Anchura", "Largeur", "Width", "Breedte"}
    Public Texto_AlturaLocal() As String = {"Altura", "Hauteur", "Height", "Hoogte"}
    Public Texto_AbsorpcionLocal() As String = {"Absorpción acústica", "Absorption acoustique", "Acoustic absorption", "Geluidsabsorptie"}
    ''' <summary>
    ''' Indexed as (language, choice). The first dimension follows the language order of every other
    ''' array, and the second follows the four absorption choices in the order Baja, Media, Alta,
    ''' Personalizada. Texto_AyudaAbsorpcionLocal(1, 0) is therefore the French help line for low
    ''' absorption. Each line starts with the choice's own name and a colon, repeating the matching
    ''' Absorpcion_* text before its list of example rooms.
    ''' </summary>
    Public Texto_AyudaAbsorpcionLocal(,) As String = {{"Baja: Iglesias, gimnasios, piscinas, fábricas", "Media: sala de concierto, tienda, restaurante, habitación de hotel, aula, hospital, oficina etc.", "Alta: estudio de radio y Tv, teatros, sala de conferencia", "Personalizada: definir constante de absorpción acústica del local"},
                                                      {"Basse: Église, gymnase, piscine, usine", "Moyenne: salle de concert, commerce, restaurant, chambre d'hôtel, salle de classe, chambre d'hôpital, bureau etc.", "Élevée: studio de radio ou télévision, théâtre, salle de conférence", "Personnalisée: définir constante d'absorption acoustique du local"},
                                                      {"Low: church, sport center, swimmingpool, manufactures", "Medium: concert hall, store, restaurant, hotel room, classroom, hospital room, office etc.", "High: radio or television studio, theatre, conference room", ""},
                                                      {"Laag: kerk, sportcentrum, zwembad, fabriek", "Medium: concertzaal, handel, restaurant, hotelkamer, klaslokaal, ziekenhuiskamer, bureau, enz.", "Hoog: radio- of televisiestudio, theater, conferentiezaal", "Gepersonaliseerd: Constante van geluidsabsorptie in het lokaal definiëren"}}
    ''' <summary>
    ''' Heading for the help text about acoustic isolation levels; it ends with the topic after a
    ''' colon and has no trailing space.
    ''' </summary>
    Public Texto_EncabezadoAyuda() As String = {"Información: niveles de aislamiento acústico", "Information: niveau d'isolation accoustique", "Information: acoustic isolation level", "Informatie: niveau geluidsisolatie"}
    Public Texto_Confort_GroupBox() As String = {"Condiciones de confort", "Conditions de confort", "Confort parameters", "Parameters voor comfort"}
    ''' <summary>
    ''' Texto_PresionSonora and Texto_PotenciaSonora are the upper limits for sound pressure and
    ''' sound power, two different quantities that the result labels Texto_Lp and Texto_Lw also keep
    ''' apart.
    ''' </summary>
    Public Texto_PresionSonora() As String = {"Presión sonora máx.", "Pression sonore max.", "Max. acoustic pressure", "Max. geluidsdruk"}
    Public Texto_PotenciaSonora() As String = {"Potencia sonora máx.", "Puissance sonore max.", "Max. acoustic level", "Max. geluidsniveau"}
    Public Texto_VelocidadResidual() As String = {"Velocidad residual", "Vitesse résiduelle", "Residual velocity", "Residuele snelheid"}
    Public Texto_VelocidadMaxima() As String = {"Velocidad máx", "Vitesse maximum", "Maximum velocity", "Maximum snelheid"}
    ''' <summary>
    ''' The comfort-zone group is bounded vertically by Texto_AlturaMaxima and Texto_AlturaMinima
    ''' and horizontally by Texto_DistanciaInterior and Texto_DistanciaExterior. The two distances
    ''' apply to interior walls and exterior walls respectively.
    ''' </summary>
    Public Texto_ZonaOcupada_GroupBox() As String = {"Zona ocupada", "Zone d'occupation", "Confort Zone", "Comfort zone"}
    Public Texto_AlturaMaxima() As String = {"Altura máxima", "Hauteur maximum", "Maximum Height", "Maximum hoogte"}
    Public Texto_AlturaMinima() As String = {"Altura mínima", "Hauteur minimum", "Minimum Height", "Minimum hoogte"}
    Public Texto_DistanciaInterior() As String = {"Distancia a paredes interiores", "Distance à paroi intérieure", "Distance to interior wall", "Afstand tot binnenmuur"}
    Public Texto_DistanciaExterior() As String = {"Distancia a paredes exteriores", "Distance à paroi extérieure", "Distance to exterior wall", "Afstand tot buitenwand"}
    ''' <summary>
    ''' Texto_ParedesExteriores is the instruction above the wall check boxes. The box caption on
    ''' the next line is the same abbreviation in all four languages, but it is still a four-element
    ''' array, so it is indexed like every other array with no special case.
    ''' </summary>
    Public Texto_ParedesExteriores() As String = {"Indicar las paredes exteriores", "Indiquer les parois extérieures", "Check the exterior wall", "Buitenmuren vermelden"}
    Public Texto_ParedCheckBox() As String = {"Ext.", "Ext.", "Ext.", "Ext."}
    Public Texto_CaudalTemperatura_GroupBox() As String = {"Caudal / Temperatura", "Débit / Température", "Airflow / Temperature", "Debiet / Temperatuur"}
    ''' <summary>
    ''' Texto_Caudal and Texto_Potencia end with an equals sign and no value, so each reads as the
    ''' left half of a "label = value" line; the number and its unit have to be appended.
    ''' </summary>
    Public Texto_Caudal() As String = {"Caudal total =", "Débit total =", "Total airflow =", "Totaal debiet ="}
    Public Texto_Potencia() As String = {"Potencia =", "Puissance =", "Power =", "Vermogen ="}

    'Idioma Texto enriquecedor de ventana difusor
    Public Texto_Seleccionar_Difusor() As String = {"Seleccionar difusor", "Sélectionner diffuseur", "Select diffuser", "Rooster selecteren"}
    Public Texto_Referencia() As String = {"Referencia", "Référence", "Reference", "Referentie"}
    ''' <summary>
    ''' Titulo_Cantidad_Items and Titulo_Uds_Cantidad_Items go together as a quantity and its
    ''' abbreviated unit of pieces. Three languages share the same abbreviation.
    ''' </summary>
    Public Titulo_Cantidad_Items() As String = {"Cantidad", "Quantité", "Quantity", "Hoeveelheid"}
    Public Titulo_Accesorio_Items() As String = {"Accesorio/opciones", "Accessoire/options", "Accesorie/options", "Accessoire/Opties"}
    Public Titulo_Uds_Cantidad_Items() As String = {"Uds", "Uts", "Uts", "Uts"}
    Public Titulo_Formulario_Items() As String = {"Unidad de impulsión", "Unité de soufflage", "Supply unit", "Luchttoevoer unit"}
    Public Texto_Difusor() As String = {"Difusor", "Diffuseur", "Diffuser", "Rooster"}
    ''' <summary>
    ''' Texto_Con, Texto_Acabado, TextoDimension, TextoMarca and Texto_Filtro are lower-case
    ''' fragments to be set between other values in a composed product description, not standalone
    ''' captions. Word order differs between languages, so each fragment only reads correctly in the
    ''' sentence shape built around it.
    ''' </summary>
    Public Texto_Con() As String = {"con", "avec", "with", "met"}
    Public Texto_Acabado() As String = {"acabado", "finition", "in", "afwerking"}
    Public TextoDimension() As String = {"dimensión :", "dimension :", "size :", "afmeting :"}
    Public TextoMarca() As String = {"de marca", "marque", "mark", "merk"}
    Public TextoEspecificacion() As String = {"Texto", "Texte", "Text", "Tekst"}
    Public Texto_Filtro() As String = {"con filtro", "avec filtre", "with filter", "met filter"}
    ''' <summary>
    ''' Confirmation question before a diffuser is removed; as with the save prompt, the answer is
    ''' the user's yes or no.
    ''' </summary>
    Public Aviso_Eliminar() As String = {"¿Está seguro de querrer eliminar el difusor?", "Êtes vous sûr de vouloir éliminer le diffuseur?", "Are you sure you want to delete diffuser?", "Bent u zeker dat u het rooster wilt verwijderen?"}
    Public TextoFichasTecnicas() As String = {"Fichas técnicas", "Fiches techniques", "Technical data", "Technical data"}
    Public TextoDatosTecnicos() As String = {"Datos técnicos", "Caractéristiques techniques", "Technical data", "Technical data"}
    ''' <summary>
    ''' Texto_ArticulosSinSeleccionar is the text for an empty selection. Texto_TituloArticulos on
    ''' the next line is the heading for a non-empty one and ends with a colon, so the item list
    ''' follows it.
    ''' </summary>
    Public Texto_ArticulosSinSeleccionar() As String = {"No se ha seleccionado todavía ningún artículo", "Pas d'article sélectionné", "No item selected", "No item selected"}
    Public Texto_TituloArticulos() As String = {"Artículo(s) selecionado(s):", "Article(s) sélectionné(s):", "Selected item(s):", "Selected item(s):"}
    Public Texto_SeleccionarArticulos() As String = {"Seleccionar artículos", "Sélectionner les articles", "Select items", "Select items"}
    ''' <summary>
    ''' Warns that continuing removes the items already selected; it is worded as a consequence
    ''' rather than a question.
    ''' </summary>
    Public Texto_EliminarArticulos() As String = {"Si continúa se eliminarán los artículos seleccionados", "Si vous continuez, les articles sélectionnés seront éliminés", "If you continue, slected itmes will be deleted", "If you continue, slected itmes will be deleted"}

    'Idiomas texto Geometria
    Public Titulo_Geometria_GroupBox() As String = {"Geometría", "Géometrie", "Geometry", "Geometrie"}
    ''' <summary>
    ''' Titulo_Filas_Items, Titulo_Columnas_Items and Titulo_Altura_Items end with an equals sign
    ''' for a value to follow. Titulo_Instalacion_Items, Titulo_Disposicion_Items and the titles
    ''' after them are plain headings without one.
    ''' </summary>
    Public Titulo_Filas_Items() As String = {"Filas =", "Files =", "Rows =", "Rijen= "}
    Public Titulo_Columnas_Items() As String = {"Columnas =", "Colonnes =", "Columns =", "Kolommen"}
    Public Titulo_Instalacion_Items() As String = {"Instalación", "Installation", "Installation", "Installatie"}
    Public Titulo_Altura_Items() As String = {"Altura =", "Hauteur =", "Height =", "Hoogte ="}
    Public Titulo_Disposicion_Items() As String = {"Disposición", "Disposition", "Arrangement", "Arrangement"}
    Public Titulo_Ajuste_Items() As String = {"Ajustes unidad de impulsión", "Réglages de l'unité de soufflage", "Inlet unit settings", "Regeling van de luchtinblaas unit"}
    Public Titulo_Posicion_Items() As String = {"Posición", "Position", "Position", "Positie"}
    Public Titulo_Direcciones_Items() As String = {"Direcciones", "Directions", "Directions", "Richtingen"}
    Public Titulo_Fila_Items() As String = {"Fila", "File", "Row", "Rij"}
    ''' <summary>
    ''' Holds the same text as Apertura_Compuerta_texto in the return window, kept as a separate
    ''' array.
    ''' </summary>
    Public Texto_Compuerta_Items() As String = {"Apertura compuerta", "Ouverture registre", "Damper opening", "Opening klep"}
    Public Texto_Horizontal_rejillas() As String = {"Orientación horizontal", "Orientation horizontale", "Horizontal orientation", "Horizontale oriëntatie"}
    Public Texto_Vertical_rejillas() As String = {"Orientación vertical", "Orientation verticale", "Vertical orientation", "Verticale oriëntatie"}
    ''' <summary>
    ''' Asked when the selected diffusers have different settings. A yes answer means giving them
    ''' all one setting, so the wording has to stay a yes/no question in every language.
    ''' </summary>
    Public Aviso_Difusor_Seleccionado() As String = {"Los difusores seleccionado tienen ajustes diferentes, desea unificar los ajustes?", "Les diffuseurs sélectionnés ont des réglages différents, souhaitez-vous les unifier?", "Settings of selected diffusers are different, do you want to unificate it?", "De geselecteerde roosters hebben verschillende regelingen. Wenst u deze regelingen te unificeren?"}
    Public Texto_Turbulento() As String = {"Flujo turbulento", "Flux turbulent", "Turbulent flow", "Turbulente flux"}

    'Idiomas ventana resultados
    Public Titulo_Resultados() As String = {"Resultados selección", "Résultat de la sélection", "Selection result", "Resultaten selectie"}
    ''' <summary>
    ''' Titulo_DetallesProducto and Titulo_DetallesProducto_Retorno are the supply and return
    ''' versions of the same heading. Their French entries end with a trailing space that the other
    ''' languages lack.
    ''' </summary>
    Public Titulo_DetallesProducto() As String = {"Detalles de la unidad de impulsión", "Informations de l'unité de soufflage ", "Supply unit informations", "Supply unit informations"}
    Public Titulo_DetallesProducto_Retorno() As String = {"Detalles de la unidad de Retorno", "Informations de l'unité de reprise ", "Return unit informations", "Return unit informations"}
    Public Titulo_Foto() As String = {"Foto", "Photo", "Photo", "Foto"}
    Public Titulo_Plano() As String = {"Plano", "Plan", "Drawing", "Plan"}
    Public Titulo_Acustico() As String = {"Acústico", "Acoustiques", "Acustics", "Akoestisch"}
    Public Titulo_Espectro() As String = {"Espectro de potencia sonora", "Spectre de puissance sonore", "Acoustic power spectrum", "Acoustic power spectrum"}
    Public Titulo_Varios() As String = {"Detalles", "Détails", "More", "Details"}
    ''' <summary>
    ''' Confirmation that text was placed on the clipboard. It reports a finished action and asks
    ''' nothing.
    ''' </summary>
    Public Texto_CopyToClipboard() As String = {"El texto ha sido copiado al portapapeles", "Le texte a été copié au presse papier", "The text has been copied to the clipboard", "De tekst werd gekopieerd naar het klipbord"}
    Public Texto_Impulsion_Retorno() As String = {"impulsión + retorno", "soufflage + reprise", "supply + return", "luchttoevoer + luchtterugname"}
    ''' <summary>
    ''' States, one sentence per language, that the chosen supply diffuser already does the return
    ''' and that the supply choice must change before a return unit can be selected. Each language
    ''' sits on its own source line because of its length, but the order is still Spanish, French,
    ''' English, Dutch.
    ''' </summary>
    Public Texto_Error_Impulsion_Retorno() As String = {"El difusor de impulsión elegido también cumple la función de retorno, cambiar esta selección para activar el retorno",
                                                        "Le diffuseur de soufflage sélectionné remplit aussi la fonction de reprise, changer cette sélection pour pouvoir activer la reprise",
                                                        "The supply diffuser you chose includes return function, please change the supply selection to access the return selection",
                                                        "Het gekozen rooster van de luchttoevoer dient ook voor de luchtterugname, selectie veranderen om de luchtterugname te activeren"}
    ''' <summary>
    ''' Each result label from here down to Texto_Compuerta ends with an equals sign. The field
    ''' names carry short symbols (Ak, Vk, Vres, Vmax, DTmax, Dp, Lw, Lp) that do not appear in the
    ''' text, so a printed line is the full label followed by the value.
    ''' </summary>
    Public Texto_CaudalPorDifusor() As String = {"Caudal por difusor =", "Débit par diffuseur =", "Diffuser airflow =", "Debiet per diffuser ="}
    Public Texto_Ak() As String = {"Area efectiva difusor =", "Surface effective diffuseur =", "Diffuser effective area =", "Effectieve doorlaat ="}
    Public Texto_Vk() As String = {"Velocidad efectiva =", "Vitesse effective =", "Effective velocity =", "Effectieve luchtsnelheid ="}
    ''' <summary>
    ''' Texto_Vres and Texto_Vmax name the residual and maximum velocity inside the comfort zone,
    ''' the same two criteria that Titulo_Vres and Titulo_Vmax offer as choices in the project
    ''' window.
    ''' </summary>
    Public Texto_Vres() As String = {"Velocidad residual zona ocupada =", "Vit. residuelle zone d'occupation =", "Residual velocity in confort zone =", "Residuele luchtsnelheid in de comfortzone ="}
    Public Texto_Vmax() As String = {"Velocidad máxima zona ocupada =", "Vit. maximum zone d'occupation =", "Maximum velocity in confort zone =", "Maximale luchtsnelheid in de comfortzone ="}
    Public Texto_DTmax() As String = {"Diferencia temperatura máxima =", "Différence température maximum =", "Maximum temperature diference =", "Maximaal temperatuursverschil ="}
    Public Texto_Dp() As String = {"Pérdida de carga =", "Perte de charge =", "Pressure loss =", "Drukverlies van de diffuser ="}
    ''' <summary>
    ''' Texto_Lw is the sound power and Texto_Lp the overall sound pressure, so the two values are
    ''' different quantities even when both are in decibels.
    ''' </summary>
    Public Texto_Lw() As String = {"Potencia sonora =", "Puissance sonore =", "Acoustic power =", "Akoestisch vermogen ="}
    Public Texto_Lp() As String = {"Presión sonora global =", "Pression sonore globale =", "Global acoustic level =", "Global geluidsdruk ="}
    Public Texto_FactorDeInduccion() As String = {"Factor de inducción =", "Facteur d'induction =", "Induction factor =", "Induction factor ="}
    ''' <summary>
    ''' One label names three damper openings, 100, 50 and 25 percent, in that order from fully open
    ''' down. The figures are the same in every language and only the surrounding words translate.
    ''' </summary>
    Public Texto_Compuerta() As String = {"Apertura compuerta 100 / 50 / 25 %", "Ouverture registre 100 / 50 / 25 %", "Damper openning 100 / 50 / 25 %", "Damper openning 100 / 50 / 25 %"}

    'Ventana Busqueda Selección Avanzada
    Public TextoAvisoSeleccionar() As String = {"Por favor seleccionar un producto", "Veuillez sélectionner un produit", "Please select a product", "Gelieve een product te selecteren"}
    Public Texto_Seleccion() As String = {"Selección", "Sélection", "Selection", "Selectie"}
    ''' <summary>
    ''' Texto_Expandir and Texto_Colapsar are the opposite actions for the whole tree of choices.
    ''' </summary>
    Public Texto_Expandir() As String = {"Expandir todos los nodos", "Déployer ramifications", "Expand all nodes", "Uitbreiden mogelijkheden"}
    Public Texto_Colapsar() As String = {"Colapsar todos los nodos", "Réduire ramifications", "Collapse all nodes", "Bepreken mogelijkheden"}
    Public Texto_Validar() As String = {"Validar selección", "Valider la sélection", "Validate selection", "Selectie valideren"}
    Public Texto_Cancelar() As String = {"Cancelar", "Annuler", "Cancel", "Annuleren"}

    'Idiomas Texto ventana retorno
    Public Titulo_Formulario_Texto() As String = {"Retorno", "Reprise", "Return", "Terugname"}
    ''' <summary>
    ''' The return window has its own short "select" caption, separate from
    ''' Texto_Seleccionar_Difusor of the supply window, which names the diffuser.
    ''' </summary>
    Public Texto_Seleccionar_Difusor_Retorno() As String = {"Seleccionar", "Sélectionner", "Select", "Selecteren"}
    Public Difusor_GroupBox_Text() As String = {"Unidad de retorno", "Unité de reprise", "Return unit", "Unit luchtterugname"}
    Public Caudal_Texto() As String = {"Caudal", "Débit", "Airflow", "Debiet"}
    ''' <summary>
    ''' The field name aside, this text is the installation height in all four languages.
    ''' </summary>
    Public Ajuste_Texto() As String = {"Altura instalación", "Hauteur installation", "Installation height", "Hoogte installatie"}
    Public Apertura_Compuerta_texto() As String = {"Apertura compuerta", "Ouverture registre", "Damper opening", "Opening klep"}
    Public Resultados_Texto() As String = {"Resultados de la selección", "Résultats sélection", "Selection results", "Resultaten selectie"}
    Public Aerodinamica_Texto() As String = {"Aerodinámicos", "Aérodynamiques", "Aerodynamics", "Aerodynamisch"}
    Public Acustica_Texto() As String = {"Acústicos", "Acoustiques", "Acoustics", "Akoustisch"}
    ''' <summary>
    ''' Unidad_Texto and Difusor_GroupBox_Text hold nearly the same words, differing only in the
    ''' Dutch word order.
    ''' </summary>
    Public Unidad_Texto() As String = {"Unidad de retorno", "Unité de reprise", "Return unit", "Luchtterugname unit"}
    Public Familia_Texto() As String = {"Familia", "Famille", "Family", "Familie"}
    Public Serie_Texto() As String = {"Serie", "Série", "Serie", "Serie"}
    Public Modelo_Texto() As String = {"Modelo", "Modèle", "Model", "Model"}
    Public Longitud_Texto() As String = {"Longitud", "Longueur", "Length", "Lengte"}
    Public Altura_Texto() As String = {"Altura", "Hauteur", "Height", "Hoogte"}
    Public Cantidad_Texto() As String = {"Cantidad", "Quantité", "Quantity", "Hoeveelheid"}
    Public Compuerta_Texto() As String = {"Compuerta", "Registre", "Damper", "Klep"}
    Public Filtro_Texto() As String = {"Filtro", "Filtre", "Filter", "Filter"}
    Public Plenum_Texto() As String = {"Plenum", "Plénum", "Plenumbox", "Plenumbox"}
    ''' <summary>
    ''' Filtro0_Texto to Filtro3_Texto are numbered from 0 for no filter up to three filter grades,
    ''' G2, G3 and G4. The digit in each name gives the order of the choices, and the grade codes
    ''' stay the same in every language while only the word for filter changes.
    ''' </summary>
    Public Filtro0_Texto() As String = {"Sin filtro", "Sans filtre", "Without filter", "Zonder filter"}
    Public Filtro1_Texto() As String = {"Filtro G2", "Filtre G2", "G2 filter", "G2 filter"}
    Public Filtro2_Texto() As String = {"Filtro G3", "Filtre G3", "G3 filter", "G3 filter"}
    Public Filtro3_Texto() As String = {"Filtro G4", "Filtre G4", "G4 filter", "G4 filter"}

    'Idiomas ventana proyecto
    Public Titulo_Proyecto() As String = {"Proyecto", "Projet", "Project", "Project"}
    Public Texto_Proyecto() As String = {"Nombre proyecto", "Nom du projet", "Project name", "Naam project"}
    Public Texto_Cliente() As String = {"Cliente", "Client", "Client", "Klant"}
    ''' <summary>
    ''' Indexed as (language, column) with eight columns: zone, local, mode, airflow, quantity,
    ''' product reference, dP and LwA. Nombre_Columnas_Proyecto(2, 3) is "Airflow". The dP and LwA
    ''' headers are identical in all four rows; only the words translate.
    ''' </summary>
    Public Nombre_Columnas_Proyecto(,) As String = {{"Zona", "Local", "Modo", "Caudal", "Cantidad", "Referencia producto", "dP", "LwA"},
                                                    {"Zone", "Local", "Mode", "Débit", "Quantité", "Référence produit", "dP", "LwA"},
                                                    {"Zone", "Local", "Mode", "Airflow", "Quantity", "Product reference", "dP", "LwA"},
                                                    {"Zone", "Lokaal", "Modus", "Debiet", "Hoeveelheid", "Referentie product", "dP", "LwA"}}
    ''' <summary>
    ''' Indexed as (language, column) with four columns: quantity, reference, description and photo.
    ''' Nombre_Columnas_Especificacion(3, 2) is "Beschrijving".
    ''' </summary>
    Public Nombre_Columnas_Especificacion(,) As String = {{"Cantidad", "Referencia", "Descripción", "Foto"},
                                                          {"Quantité", "Référence", "Description", "Photo"},
                                                          {"Quantity", "Reference", "Description", "Photo"},
                                                          {"Hoeveelheid", "Referentie", "Beschrijving", "Foto"}}
    Public Titulo_Password() As String = {"Clave", "Code", "Password", "Wachtwoord"}
    Public Titulo_UnidadSonora() As String = {"Unidad sonora", "Unité acoustique", "Acoustic unit", "Akoestische unit"}
    ''' <summary>
    ''' Titulo_Nivel_presion heads a choice between the two quantities on the next two lines, sound
    ''' pressure and sound power.
    ''' </summary>
    Public Titulo_Nivel_presion() As String = {"Potencia/presión sonora", "Puissance/pression sonore", "Acoustic power/pressure", "Akoestisch vermogen/druk"}
    Public Titulo_presion_sonora() As String = {"Presión sonora", "Pression sonore", "Acoustic pressure", "Geluidsdruk"}
    Public Titulo_potencia_sonora() As String = {"Potencia sonora", "Puissance sonore", "Acoustic power", "Geluidsvermogen"}
    ''' <summary>
    ''' The report type applies to the supply side, as the text says. Its two options are
    ''' Titulo_InformeNomral and Titulo_InformeAmpliado on the next lines.
    ''' </summary>
    Public Titulo_tipoInforme() As String = {"Tipo de informe (impulsión)", "Type de rapport (soufflage)", "Report type (supply)", "Rapport type (luchttoevoer)"}
    Public Titulo_InformeNomral() As String = {"Informe normal", "Rapport normal", "Normal report", "Normaal rapport"}
    Public Titulo_InformeAmpliado() As String = {"Informe ampliado", "Rapport complet", "Extended report", "Uitgebreid rapport"}
    Public Titulo_GrupoProyecto() As String = {"Impresión del proyecto", "Impression du projet", "Project printing", "Project printing"}
    Public Titulo_ImprimirProyecto() As String = {"Resumen del proyecto", "Résumé du projet", "Project summary", "Project summary"}
    Public Titulo_ImprimirListado() As String = {"Listado de material", "Liste de matériel", "Product list", "Product list"}
    Public Titulo_ActivarImpresion() As String = {"Activar impresión", "Activer impression", "Activate printing", "Activeer afdrukken"}
    Public Titulo_Velocidad() As String = {"Criterio de confort para la velocidad", "Critère de confort pour la vitesse", "Velocity comfort criteria", "Comfortcriterium voor snelheid"}
    Public Titulo_Vmax() As String = {"Velocidad máxima", "Vitesse maximum", "Maximum velocity", "Maximum snelheid"}
    Public Titulo_Vres() As String = {"Velocidad residual", "Vitesse résiduelle", "Residual velocity", "Residuele snelheid"}
    Public Titulo_Codigo_Texto() As String = {"Código", "Code", "Code", "Code"}
    ''' <summary>
    ''' Notice shown while printing is off. Each language asks the user to contact the sales
    ''' department, quoting the code shown below the text, to obtain the password. It goes with
    ''' Titulo_Codigo_Texto and Titulo_Password, the labels for that code and password. The contact
    ''' details are written into each string, so changing them means editing all four entries.
    ''' </summary>
    Public Titulo_Aviso_Activar() As String = {"La impresión está desactivada, pongase en contacto con el departamento comercial de Contoso (91.555.01.23)  indicando el código a continuación para obtener la clave",
                                                "L'impression est désactivée, veuillez contacter notre département commercial (+34.91.555.01.23) en indiquant le code ci-dessous pour obtenir le mot de passe",
                                                "Printing is desactivated, please contact our comercial department (+34.91.555.01.23) with the following code to obtain the password",
                                                "Afdrukken is gedesactiveerd, gelieve ons verkoopsdepartement te contacteren (+34.91.555.01.23) en de onderstaande code te vermelden om het wachtwoord te verkrijgen"}
    ''' <summary>
    ''' Counterpart of Titulo_Aviso_Activar, confirming that printing is now on.
    ''' </summary>
    Public Mensaje_Activado() As String = {"La impresión ha sido activada", "L'impression est maintenant activée", "Printing has been activated", "Afdrukken is nu geactiveerd"}
    ''' <summary>
    ''' The button and tab named in capitals match the wording of Parametros_Texto and
    ''' Imprimir_Texto in each language. The two sets of strings have to change together for the
    ''' instructions to stay accurate.
    ''' </summary>
    Public Mensaje_Protegido() As String = {"El programa está protegido, para liberarlo pulsar el botón PARAMETROS del menú principal, viñeta IMPRIMIR",
                                            "Le programme est protégé, pour le libérer cliquer sur le boutton PARAMETRES du menu principal, onglet IMPRIMER",
                                            "This aplication is protected, to enable it press PARAMETERS in the principal menu, tab PRINT",
                                            "Het programma is beschermd, klik op PARAMETERS in het hoofdmenu om het vrij te geven, tab PRINT"}
    Public Titulo_Unidad() As String = {"Unidad", "Unité", "Unit", "Unit"}
    Public Texto_Marca() As String = {"Marca", "Marque", "Mark", "Merk"}
    ''' <summary>
    ''' Parametros_de_calculo and the arrays after it down to Texto_Absorcion_Acustica_General are
    ''' pieces of one sentence about the calculation settings. Most of them end with a space or a
    ''' colon and a space so that a value can follow directly.
    ''' </summary>
    Public Parametros_de_calculo() As String = {"Parámetros de cálculo: ", "Paramètres de calcul: ", "Calculation parameters: ", "parameters voor berekening: "}
    ''' <summary>
    ''' Opens a parenthesis that none of its four strings closes, so the text built from it has to
    ''' add the closing bracket itself.
    ''' </summary>
    Public Texto_Orientacion_General() As String = {"(instalación a ", "(installation à ", "(mounted at ", "(installatie te "}
    Public Texto_Orientacion_Tobera() As String = {"orientación a ", "orientation à ", "unit orientation of ", "orientatie van de unit"}
    ''' <summary>
    ''' Texto_Impulsion_Horizontal, Texto_Impulsion_Vertical and Texto_Impulsion_Intermedia describe
    ''' three supply directions: horizontal with the Coanda effect, vertical, and 45 degrees.
    ''' </summary>
    Public Texto_Efecto_Coanda() As String = {"impulsión con efecto Coanda", "soufflage avec effet Coanda", "supply with Coanda effect", "met Coanda effect"}
    Public Texto_Orientacion_Horizontal() As String = {"aletas horizontales: ", "ailettes horizontales: ", "horizontal deflexion: ", "horizontale lamellen: "}
    Public Texto_Orientacion_Vertical() As String = {"aletas verticales: ", "ailettes verticales: ", "vertical deflexion: ", "verticale lamellen: "}
    Public Texto_Impulsion_Horizontal() As String = {"impulsión horizontal con efecto Coanda", "soufflage horizontal avec effet Coanda", "horizontal supply with Coanda effect", "horizontale luchttoevoer met Coanda effect"}
    Public Texto_Impulsion_Vertical() As String = {"impulsión vertical", "soufflage vertical", "vertical supply", "verticale luchttoevoer"}
    Public Texto_Impulsion_Intermedia() As String = {"impulsión 45º", "soufflage 45º", "45º orientation supply", "luchttoevoer 45°"}
    ''' <summary>
    ''' The text promises that diffusers with a turbulent setting are marked in green, so the
    ''' wording is tied to that colour.
    ''' </summary>
    Public Texto_Ajuste_Turbulento() As String = {"difusores en ajuste turbulento marcados en verde", "diffuseurs en réglage turbulent marqués en vert", "diffusers with turbulent setting in green", "roosters met turbulente regeling in het groen aangeduid"}
    ''' <summary>
    ''' Texto_Absorcion_Acustica gives a global level, Texto_Absorcion_Acustica_Retorno a level per
    ''' diffuser, and Texto_Absorcion_Acustica_General only names the absorption. The per-diffuser
    ''' wording is the return variant, as its name shows.
    ''' </summary>
    Public Texto_Absorcion_Acustica() As String = {"valor global con absorción acústica del local", "niveau global, absorption acoustique du local", "global level with local acoustic absorption", "globale waarde van geluidsabsorptie van het lokaal"}
    Public Texto_Absorcion_Acustica_Retorno() As String = {"valor por difusor con absorción acústica del local", "niveau par diffuseur, absorption acoustique du local", "level per diffuser with local acoustic absorption", "waarde per rooster met geluidsabsorptie van het lokaal"}
    Public Texto_Absorcion_Acustica_General() As String = {"absorción acústica del local", "absorption acoustique du local", "local acoustic absorption", "geluidsabsorptie van het lokaal"}

    'Texto Pestañas RichTextBox
    Public Texto_SelectProducto() As String = {"Seleccione el elemento de impulsión o retorno", "Veuillez sélectionner l'unité de soufflage ou reprise", "Please select supply o return unit", "Please select supply o return unit"}
    Public Texto_SelectCompuerta() As String = {"Seleccione la compuerta", "Veuillez sélectionner le registre", "Please select the damper", "Please select the damper"}
    Public Texto_SelectFiltro() As String = {"Seleccione el filtro", "Veuillez sélectionner un filtre", "Please select a filter", "Please select a filter"}
    Public Texto_SelectPlenum() As String = {"Seleccione un plenum", "Veuillez sélectionner un plénum", "Please select a plenumbox", "Please select a plenumbox"}
    ''' <summary>
    ''' Unlike the single-choice prompts above it, this one allows several accessories at once using
    ''' Ctrl. It leaves checking that they fit each other and the chosen unit to the user.
    ''' </summary>
    Public Texto_SelectAcc() As String = {"Seleccione uno o varios accesorios de montaje usando Ctrl, compruebe que sean compatibles entre si y con la unidad de impulsión o retorno",
                                          "Veuillez sélectionner un ou plusieurs accessoire en utilisant la touche Ctrl et en vérifiant leur compatibilité entre eux et avec l'unité de soufflage ou de reprise",
                                          "Please select one or several accessories using Ctrl and check that they are compatible with each other and the supply o return unit",
                                          "Please select one or several accessories using Ctrl and check that they are compatible with each other and the supply o return unit"}

    'Idiomas ventana impresión
    Public Nombre_Columnas_Proyecto_Imprimir(,) As String = {{"Imprimir", "Zona", "Local", "Modo", "Caudal", "Cantidad", "Referencia producto", "dP", "LwA"},
                                                             {"Imprimer", "Zone", "Local", "Mode", "Débit", "Quantité", "Référence produit", "dP", "LwA"},
                                                             {"Print", "Zone", "Local", "Mode", "Airflow", "Quantity", "Product reference", "dP", "LwA"},
                                                             {"Print", "Zone", "Lokaal", "Modus", "Debiet", "Hoeveelheid", "Referentie product", "dP", "LwA"}}
    ''' <summary>
    ''' The print table just above repeats Nombre_Columnas_Proyecto with one extra leading "Print"
    ''' column. It therefore has nine columns, and each shared column sits one index further right:
    ''' airflow is (2, 4) there but (2, 3) in Nombre_Columnas_Proyecto. Any mapping between the two
    ''' tables has to apply that offset of one.
    ''' </summary>
    Public Titulo_Imprimir_Proyecto_Completo() As String = {"Imprimir el proyecto completo", "Imprimer le projet complet", "Print complete project", "Print complete project"}
    Public Label_Titulo_Preferencias() As String = {"Preferencias de impresión", "Paramètre d'impression", "Printing parameters", "Printing parameters"}
    Public Label_Button_Guardar_Preferencias() As String = {"Guardar preferencias", "Sauvegarder paramètres", "Save parameters", "Save parameters"}
    Public Label_Titulo_Seleccionar_Locales() As String = {"Locales a imprimir", "Locaux à imprimer", "Local to print", "Local to print"}
    ''' <summary>
    ''' Label_Button_Seleccionar_Todo and Label_Button_Deseleccionar_Todo are the opposite bulk
    ''' actions on the list of locals to print.
    ''' </summary>
    Public Label_Button_Seleccionar_Todo() As String = {"Seleccionar todo", "Tout sélectionner", "Select all", "Select all"}
    Public Label_Button_Deseleccionar_Todo() As String = {"Deseleccionar todo", "Tout désélectionner", "Unselect all", "Unselect all"}
    ''' <summary>
    ''' Report title. The product name in it is the same in all four languages and only the
    ''' surrounding words translate.
    ''' </summary>
    Public TituloInforme() As String = {"Informe de selección e-Flow", "Rapport de sélection e-Flow", "Selection report e-Flow", "Selection report e-Flow"}
    ''' <summary>
    ''' FechaTexto, TextoCliente and TextoProyectoReport are report line prefixes ending with a
    ''' colon; the date, client or project name goes directly after them.
    ''' </summary>
    Public FechaTexto() As String = {"Fecha: ", "Date: ", "Date: ", "Datum: "}
    Public TextoCliente() As String = {"Cliente: ", "Client: ", "Client: ", "Klant :"}
    Public TextoProyectoReport() As String = {"Proyecto: ", "Projet: ", "Project: ", "Project:"}
    Public TextoResumenProyecto() As String = {"Resumen de proyecto", "Récapitulatif projet", "Project summary", "Project rapport"}
    Public TituloZona() As String = {"Zona", "Zone", "Zone", "Zone"}
    Public TituloLocal() As String = {"Local", "Local", "Local", "Local"}
    Public TituloModo() As String = {"Modo", "Mode", "Mode", "Mode"}
    Public TituloCantidad() As String = {"Cantidad", "Quantité", "Quantity", "Quantity"}
    Public TituloReferencia() As String = {"Referencia", "Référence", "Reference", "Reference"}
    ''' <summary>
    ''' TituloCaudal, TituloPDC, TituloPotenciaSonora and TituloPresionSonora each end with the word
    ''' for "in", so none is complete on its own and a unit name has to follow. The last two also
    ''' carry the Lw and Lp symbols used by Texto_Lw and Texto_Lp.
    ''' </summary>
    Public TituloCaudal() As String = {"Caudal en", "Débit en", "Airflow in", "Airflow in"}
    Public TituloPDC() As String = {"Pérdida de carga del difusor en", "Perte de charge du diffuseur en", "Pressure loss in diffuser in", "Pressure loss in diffuser in"}
    Public TituloPotenciaSonora() As String = {"Lw= Potencia sonora en", "Lw= Puissance sonore en", "Lw= Acoustic power in", "Lw= Acoustic power in"}
    Public TituloPresionSonora() As String = {"Lp= Presión sonora en", "Lp= Pression sonore en", "Lp= Acoustic pressure in", "Lp= Acoustic pressure in"}
    Public TextoListaMaterial() As String = {"Listado de material", "Liste de matériel", "Material list", "Material list"}
    Public TituloFoto() As String = {"Foto", "Photo", "Picture", "Picture"}
    Public TituloDescripcion() As String = {"Descripción", "Description", "Description", "Omschrijving"}
    Public Datos_Local_Label() As String = {"Datos del local", "Données du local", "Datas of local", "Data van ruimte"}
    ''' <summary>
    ''' Q_Label holds the same text as Texto_Caudal except in Dutch. Potencia_Label matches
    ''' Texto_Potencia in all four languages.
    ''' </summary>
    Public Q_Label() As String = {"Caudal total =", "Débit total =", "Total airflow =", "Totaal luchtdebiet ="}
    Public DeltaT_Label() As String = {"Diferencia de temperatura =", "Différence de température =", "Temperature difference =", "Temperatuursverschil ="}
    Public Potencia_Label() As String = {"Potencia =", "Puissance =", "Power =", "Vermogen ="}
    Public NumDif_Label() As String = {"Número de difusores =", "Nombre de diffuseurs =", "Number of diffusers =", "Aantal diffusers ="}
    ''' <summary>
    ''' The letters L and H in brackets tie the depth and width labels to dimension letters and stay
    ''' the same in every language, even where the English words differ from the other translations.
    ''' </summary>
    Public Profundidad_Label() As String = {"Profundidad(L)=", "Profondeur(L)=", "Width(L)=", "Diepte(L)="}
    Public Ancho_Label() As String = {"Anchura(H)=", "Largeur(H)=", "Large(H)=", "Breedte(H)="}
    Public Altura_Label() As String = {"Altura =", "Hauteur =", "Height =", "Hoogte ="}
    ''' <summary>
    ''' AlturaDif_Label is the diffuser's mounting height, while Altura_Label on the line above is
    ''' the room height, so the two values have to be kept distinct.
    ''' </summary>
    Public AlturaDif_Label() As String = {"Altura del difusor =", "Hauteur du diffuseur =", "Diffuser height =", "Diffuser hoogte ="}

End Module
