''' <summary>
''' Phrases as the program passes them to the translator, each with its Russian, German,
''' Belorussian and Spanish text.
''' </summary>
Friend Module Phrases
    Friend ReadOnly Table As String(,) = {
        {"Save", "Сохранить", "Speichern", "Захаваць", "Guardar"},
        {"Status", "Статус", "Status", "Статус", "Estado"},
        {"Import", "Импорт", "Import", "Імпарт", "Importación"},
        {"Site", "Страница ", "Seite ", "Старонка ", "Página "},
        {"CategoryOf", " из ", " von ", " з ", " de "},
        {"DocumentWizardMessage", "Укажите название документа и сохраните его.", "Geben Sie den Namen des Dokuments ein und speichern Sie es.", "Пакажыце назву дакумента і захавайце яго.", "Indique el nombre del documento y guárdelo."},
        {"AddDocumentAssistent", "Мастер добавления документа", "Assistent zum Hinzufügen von Dokumenten", "Майстар дадання дакумента", "Asistente para añadir documentos"},
        {"node_name_any_status", "Любой статус", "Beliebiger Status", "Любы статус", "Cualquier estado"},
        {"node_name_any_sign", "Любая подпись", "Beliebige Signatur", "Любы подпіс", "Cualquier firma"},
        {"Проверка не пройдена. Текст ошибки: ", "Проверка не пройдена. Текст ошибки: ", "Prüfung fehlgeschlagen. Fehlertext: ", "Праверка не пройдзена. Тэкст памылкі: ", "La comprobación ha fallado. Texto del error: "},
        {"Проверка пройдена. Сохраните изменения.", "Проверка пройдена. Сохраните изменения.", "Prüfung bestanden. Speichern Sie die Änderungen.", "Праверка пройдзена. Захавайце змены.", "Comprobación superada. Guarde los cambios."},
        {"Incorrect login or password.", "Неверный логин или пароль.", "Falscher Benutzername oder falsches Passwort.", "Няправільны лагін або пароль.", "Usuario o contraseña incorrectos."},
        {"Invalid login", "Ошибка входа", "Ungültige Anmeldung", "Памылка ўваходу", "Inicio de sesión no válido"},
        {"Activation Wizard", "Мастер активации", "Aktivierungsassistent", "Майстар актывацыі", "Asistente de activación"},
        {"Es muss eine Email angegeben werden.", "Необходимо указать адрес электронной почты.", "Es muss eine Email angegeben werden.", "Неабходна пазначыць адрас электроннай пошты.", "Debe indicar un correo electrónico."},
        {"Es muss ein Passwort angegeben werden.", "Необходимо указать пароль.", "Es muss ein Passwort angegeben werden.", "Неабходна пазначыць пароль.", "Debe indicar una contraseña."},
        {"Die Email ist ungültig.", "Неверный адрес электронной почты.", "Die Email ist ungültig.", "Няправільны адрас электроннай пошты.", "El correo electrónico no es válido."},
        {"Ihr Account wurde erfolgreich angelegt.", "Ваша учётная запись успешно создана.", "Ihr Account wurde erfolgreich angelegt.", "Ваш уліковы запіс паспяхова створаны.", "Su cuenta se ha creado correctamente."},
        {"Leider ist ein Fehler aufgetreten, bitte erneut versuchen. Wenn es weiterhin nicht funktioniert, senden Sie uns bitte eine Email mit Informationen zu Ihrem Problem.", "Произошла ошибка, попробуйте ещё раз. Если ошибка повторится, опишите проблему в письме нам.", "Leider ist ein Fehler aufgetreten, bitte erneut versuchen. Wenn es weiterhin nicht funktioniert, senden Sie uns bitte eine Email mit Informationen zu Ihrem Problem.", "Адбылася памылка, паспрабуйце яшчэ раз. Калі памылка паўторыцца, апішыце праблему ў лісце нам.", "Se ha producido un error; inténtelo de nuevo. Si persiste, descríbanos el problema por correo electrónico."},
        {"Es ist keine Scannerquelle ausgewählt.", "Не выбран источник сканирования.", "Es ist keine Scannerquelle ausgewählt.", "Не выбрана крыніца сканавання.", "No se ha seleccionado ninguna fuente de escáner."},
        {"CONFERMI LO SVUOTAMENTO DELLA CACHE?", "ОЧИСТИТЬ КЭШ?", "CACHE WIRKLICH LEEREN?", "АЧЫСЦІЦЬ КЭШ?", "¿CONFIRMA EL VACIADO DE LA CACHÉ?"},
        {"FEEDBACK_MYSQLEDITOR_NOCONNSTRING", "Не указана строка подключения к MySQL.", "Es ist keine MySQL-Verbindungszeichenfolge angegeben.", "Не пазначаны радок падключэння да MySQL.", "No se ha indicado la cadena de conexión de MySQL."},
        {"MESSAGEBOX_GENERIC_CAPTION_ERROR", "Ошибка", "Fehler", "Памылка", "Error"},
        {"Error", "Ошибка", "Fehler", "Памылка", "Error"},
        {"Warning", "Предупреждение", "Warnung", "Папярэджанне", "Advertencia"},
        {"Information", "Информация", "Information", "Інфармацыя", "Información"},
        {"Validation", "Проверка", "Überprüfung", "Праверка", "Validación"},
        {"A value is required.", "Необходимо указать значение.", "Ein Wert ist erforderlich.", "Неабходна пазначыць значэнне.", "Se requiere un valor."},
        {"You do not have permission for this action.", "У вас нет прав на это действие.", "Sie haben keine Berechtigung für diese Aktion.", "У вас няма правоў на гэта дзеянне.", "No tiene permiso para esta acción."},
        {"Search...", "Поиск...", "Suchen...", "Пошук...", "Buscar..."},
        {"No category selected", "Категория не выбрана", "Keine Kategorie ausgewählt", "Катэгорыя не выбрана", "Ninguna categoría seleccionada"},
        {"ID card", "Удостоверение личности", "Personalausweis", "Пасведчанне асобы", "Documento de identidad"},
        {"Machine-readable zone", "Машиночитаемая зона", "Maschinenlesbare Zone", "Машыначытальная зона", "Zona de lectura mecánica"},
        {"Text recognition", "Распознавание текста", "Texterkennung", "Распазнаванне тэксту", "Reconocimiento de texto"},
        {"New", "Новый", "Neu", "Новы", "Nuevo"},
        {"New status", "Новый статус", "Neuer Status", "Новы статус", "Nuevo estado"},
        {"New role", "Новая роль", "Neue Rolle", "Новая роля", "Nuevo rol"},
        {"New rule", "Новое правило", "Neue Regel", "Новае правіла", "Nueva regla"},
        {"Supported files", "Поддерживаемые файлы", "Unterstützte Dateien", "Падтрымліваемыя файлы", "Archivos compatibles"},
        {"The document is opened by another user.", "Документ открыт другим пользователем.", "Das Dokument ist von einem anderen Benutzer geöffnet.", "Дакумент адкрыты іншым карыстальнікам.", "Otro usuario tiene abierto el documento."},
        {"The document was not updated because it is signed.", "Документ не обновлён, так как он подписан.", "Das Dokument wurde nicht aktualisiert, da es signiert ist.", "Дакумент не абноўлены, бо ён падпісаны.", "El documento no se actualizó porque está firmado."},
        {"You cannot unlock this document.", "Вы не можете разблокировать этот документ.", "Sie können dieses Dokument nicht freigeben.", "Вы не можаце разблакаваць гэты дакумент.", "No puede desbloquear este documento."},
        {"The application cannot be started.", "Не удаётся запустить приложение.", "Die Anwendung kann nicht gestartet werden.", "Не ўдаецца запусціць праграму.", "No se puede iniciar la aplicación."},
        {"Check that an application is associated with this file type.", "Проверьте, что с этим типом файлов связано приложение.", "Prüfen Sie, ob diesem Dateityp eine Anwendung zugeordnet ist.", "Праверце, што з гэтым тыпам файлаў звязана праграма.", "Compruebe que hay una aplicación asociada a este tipo de archivo."},
        {"Do you really want to delete the document?", "Вы действительно хотите удалить документ?", "Möchten Sie das Dokument wirklich löschen?", "Вы сапраўды хочаце выдаліць дакумент?", "¿Realmente desea eliminar el documento?"},
        {"Do you really want to sign the document?", "Вы действительно хотите подписать документ?", "Möchten Sie das Dokument wirklich signieren?", "Вы сапраўды хочаце падпісаць дакумент?", "¿Realmente desea firmar el documento?"},
        {"The document is not signed yet.", "Документ ещё не подписан.", "Das Dokument ist noch nicht signiert.", "Дакумент яшчэ не падпісаны.", "El documento aún no está firmado."},
        {"The document is already signed.", "Документ уже подписан.", "Das Dokument ist bereits signiert.", "Дакумент ужо падпісаны.", "El documento ya está firmado."},
        {"The document could not be signed.", "Не удалось подписать документ.", "Das Dokument konnte nicht signiert werden.", "Не ўдалося падпісаць дакумент.", "No se pudo firmar el documento."},
        {"No signature is set for this user.", "Для пользователя не задана подпись.", "Für diesen Benutzer ist keine Signatur hinterlegt.", "Для карыстальніка не зададзены подпіс.", "No hay firma para este usuario."},
        {"Enter the IP address.", "Укажите IP-адрес.", "Geben Sie die IP-Adresse ein.", "Пакажыце IP-адрас.", "Indique la dirección IP."},
        {"Enter the port.", "Укажите порт.", "Geben Sie den Port ein.", "Пакажыце порт.", "Indique el puerto."},
        {"Enter the user name.", "Укажите имя пользователя.", "Geben Sie den Benutzernamen ein.", "Пакажыце імя карыстальніка.", "Indique el nombre de usuario."},
        {"Enter the password.", "Укажите пароль.", "Geben Sie das Passwort ein.", "Пакажыце пароль.", "Indique la contraseña."},
        {"A user with this name already exists.", "Пользователь с таким именем уже существует.", "Ein Benutzer mit diesem Namen existiert bereits.", "Карыстальнік з такім імем ужо існуе.", "Ya existe un usuario con este nombre."},
        {"Enter the role name.", "Укажите название роли.", "Geben Sie den Rollennamen ein.", "Пакажыце назву ролі.", "Indique el nombre del rol."},
        {"Do you really want to remove the user?", "Вы действительно хотите удалить пользователя?", "Möchten Sie den Benutzer wirklich entfernen?", "Вы сапраўды хочаце выдаліць карыстальніка?", "¿Realmente desea quitar el usuario?"},
        {"At least one administrator is required.", "Нужен хотя бы один администратор.", "Mindestens ein Administrator ist erforderlich.", "Патрэбны хаця б адзін адміністратар.", "Se necesita al menos un administrador."},
        {"Free version", "Бесплатная версия", "Kostenlose Version", "Бясплатная версія", "Versión gratuita"},
        {"Full version", "Полная версия", "Vollversion", "Поўная версія", "Versión completa"},
        {"Evaluation version", "Ознакомительная версия", "Testversion", "Азнаямленчая версія", "Versión de evaluación"},
        {"The language will change after the program restarts.", "Язык изменится после перезапуска программы.", "Die Sprache wird nach dem Neustart des Programms geändert.", "Мова зменіцца пасля перазапуску праграмы.", "El idioma cambiará al reiniciar el programa."},
        {"Language", "Язык", "Sprache", "Мова", "Idioma"},
        {"Any category", "Любая категория", "Beliebige Kategorie", "Любая катэгорыя", "Cualquier categoría"},
        {"Any extension", "Любое расширение", "Beliebige Erweiterung", "Любое пашырэнне", "Cualquier extensión"},
        {"Any source", "Любой источник", "Beliebige Quelle", "Любая крыніца", "Cualquier origen"},
        {"Company", "Компания", "Unternehmen", "Кампанія", "Empresa"},
        {"Local archive", "Локальный архив", "Lokales Archiv", "Лакальны архіў", "Archivo local"},
        {"File only", "Только файл", "Nur Datei", "Толькі файл", "Solo archivo"},
        {"Connection failed: ", "Ошибка подключения: ", "Verbindung fehlgeschlagen: ", "Памылка падключэння: ", "Error de conexión: "},
        {"Connection succeeded.", "Подключение выполнено.", "Verbindung hergestellt.", "Падключэнне выканана.", "Conexión establecida."},
        {" (only the first 512 characters are saved)", " (сохранены только первые 512 символов)", " (nur die ersten 512 Zeichen werden gespeichert)", " (захаваны толькі першыя 512 сімвалаў)", " (solo se guardan los primeros 512 caracteres)"}
    }

    ''' <summary>
    ''' Returns the text in column tnColumn of the row whose phrase equals tcPhrase, or tcPhrase.
    ''' </summary>
    Friend Function Find(tcPhrase As String, tnColumn As Integer) As String
        For lnRow As Integer = 0 To Table.GetUpperBound(0)
            If Table(lnRow, 0) = tcPhrase Then Return Table(lnRow, tnColumn)
        Next
        Return tcPhrase
    End Function
End Module
