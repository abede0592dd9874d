Namespace My.Resources
    ''' <summary>
    ''' Phrases as the program passes them to the translator. Names without a phrase stay Nothing.
    ''' </summary>
    Friend Class RussianResources
        Friend Shared ReadOnly bk As String = "Save"
        Friend Shared ReadOnly bl As String = "Status"
        Friend Shared ReadOnly bm As String = "Import"
        Friend Shared ReadOnly bn As String = "Site"
        Friend Shared ReadOnly bp As String = "CategoryOf"
        Friend Shared ReadOnly bq As String = "DocumentWizardMessage"
        Friend Shared ReadOnly br As String = "AddDocumentAssistent"
        Friend Shared ReadOnly bt As String = "node_name_any_status"
        Friend Shared ReadOnly bu As String = "node_name_any_sign"
        Friend Shared ReadOnly bv As String = "Проверка не пройдена. Текст ошибки: "
        Friend Shared ReadOnly bw As String = "Проверка пройдена. Сохраните изменения."
        Friend Shared ReadOnly bx As String = "Incorrect login or password."
        Friend Shared ReadOnly bz As String = "Invalid login"
        Friend Shared ReadOnly ca As String = "Activation Wizard"
        Friend Shared ReadOnly cb As String = "Es muss eine Email angegeben werden."
        Friend Shared ReadOnly cc As String = "Es muss ein Passwort angegeben werden."
        Friend Shared ReadOnly cd As String = "Die Email ist ungültig."
        Friend Shared ReadOnly ce As String = "Ihr Account wurde erfolgreich angelegt."
        Friend Shared ReadOnly cf As String = "Leider ist ein Fehler aufgetreten, bitte erneut versuchen. Wenn es weiterhin nicht funktioniert, senden Sie uns bitte eine Email mit Informationen zu Ihrem Problem."
        Friend Shared ReadOnly cg As String = "Es ist keine Scannerquelle ausgewählt."
        Friend Shared ReadOnly ch As String = "CONFERMI LO SVUOTAMENTO DELLA CACHE?"
        Friend Shared ReadOnly ci As String = "FEEDBACK_MYSQLEDITOR_NOCONNSTRING"
        Friend Shared ReadOnly cj As String = "MESSAGEBOX_GENERIC_CAPTION_ERROR"
        Friend Shared ReadOnly ck As String = "Error"
        Friend Shared ReadOnly cl As String = "Warning"
        Friend Shared ReadOnly cm As String = "Information"
        Friend Shared ReadOnly cn As String = "Validation"
        Friend Shared ReadOnly co As String = "A value is required."
        Friend Shared ReadOnly cp As String = "You do not have permission for this action."
        Friend Shared ReadOnly cq As String = "Search..."
        Friend Shared ReadOnly cr As String = "No category selected"
        Friend Shared ReadOnly cs As String = "ID card"
        Friend Shared ReadOnly ct As String = "Machine-readable zone"
        Friend Shared ReadOnly cu As String = "Text recognition"
        Friend Shared ReadOnly cv As String = "New"
        Friend Shared ReadOnly cw As String = "New status"
        Friend Shared ReadOnly cx As String = "New role"
        Friend Shared ReadOnly cy As String = "New rule"
        Friend Shared ReadOnly cz As String = "Supported files"
        Friend Shared ReadOnly da As String = "The document is opened by another user."
        Friend Shared ReadOnly db As String = "The document was not updated because it is signed."
        Friend Shared ReadOnly dc As String = "You cannot unlock this document."
        Friend Shared ReadOnly dd As String = "The application cannot be started."
        Friend Shared ReadOnly de As String = "Check that an application is associated with this file type."
        Friend Shared ReadOnly df As String = "Do you really want to delete the document?"
        Friend Shared ReadOnly dg As String = "Do you really want to sign the document?"
        Friend Shared ReadOnly dh As String = "The document is not signed yet."
        Friend Shared ReadOnly di As String = "The document is already signed."
        Friend Shared ReadOnly dj As String = "The document could not be signed."
        Friend Shared ReadOnly dk As String = "No signature is set for this user."
        Friend Shared ReadOnly dl As String = "Enter the IP address."
        Friend Shared ReadOnly dm As String = "Enter the port."
        Friend Shared ReadOnly dn As String = "Enter the user name."
        Friend Shared ReadOnly dp As String = "Enter the password."
        Friend Shared ReadOnly dr As String = "A user with this name already exists."
        Friend Shared ReadOnly ds As String = "Enter the role name."
        Friend Shared ReadOnly dt As String = "Do you really want to remove the user?"
        Friend Shared ReadOnly du As String = "At least one administrator is required."
        Friend Shared ReadOnly dv As String = "Free version"
        Friend Shared ReadOnly dw As String = "Full version"
        Friend Shared ReadOnly dx As String = "Evaluation version"
        Friend Shared ReadOnly dy As String = "The language will change after the program restarts."
        Friend Shared ReadOnly dz As String = "Language"
        Friend Shared ReadOnly ea As String = "Any category"
        Friend Shared ReadOnly eb As String = "Any extension"
        Friend Shared ReadOnly ec As String = "Any source"
        Friend Shared ReadOnly ed As String = "Company"
        Friend Shared ReadOnly ee As String = "Local archive"
        Friend Shared ReadOnly ef As String = "File only"
        Friend Shared ReadOnly eg As String = "Connection failed: "
        Friend Shared ReadOnly eh As String = "Connection succeeded."
        Friend Shared ReadOnly ei As String = " (only the first 512 characters are saved)"
        Friend Shared ReadOnly bj, bo, bs, dq, ej, ek, el, em, en, eo, ep, eq, er, es As String
        Friend Shared ReadOnly et, eu, ev, ew, ex, ey, ez, fa, fb, fc, fd, fe, ff, fg As String
        Friend Shared ReadOnly fh, fi, fj, fk, fl, fm, fn, fo, fp, fq, fr, fs, ft, fu As String
        Friend Shared ReadOnly fv, fw, fx, fy, fz, ga, gb, gc, gd, ge, gf, gg, gh, gi As String
        Friend Shared ReadOnly gj, gk, gl, gm, gn, go, gp, gq, gr, gs, gt, gu, gv, gw As String
        Friend Shared ReadOnly gx, gy, gz, ha, hb, hc, hd, he, hf, hg, hh, hi, hj, hk As String
        Friend Shared ReadOnly hl, hm, hn, ho, hp, hq, hr, hs, ht, hu, hv, hw, hx, hy As String
        Friend Shared ReadOnly hz, ia, ib, ic, id, ie, ig, ih, ii, ij, ik, il, im, io As String
        Friend Shared ReadOnly ip, iq, ir, it, iu, iv, iw, ix, iy, iz, ja, jb, jc, jd As String
        Friend Shared ReadOnly je, jf, jg, jh, ji, jj, jk, jl, jm, jn, jo, jp, jq, jr As String
        Friend Shared ReadOnly js, jt, ju, jv, jw, jx, jy, jz, ka, kb, kc, kd, ke, kf As String
        Friend Shared ReadOnly kg, kh, an, ap, ar, au, ax, kj, kk, kl, km, kn, ko, kp As String
        Friend Shared ReadOnly kq, kr, ks, kt, ku, kv, kw, kx, ky, kz, la, lb, lc, ld As String
        Friend Shared ReadOnly le, lf, lg, lh, li, lj, lk, ll, lm, ln, lo, lp, lq, lr As String
        Friend Shared ReadOnly ls, lt, lu, lv, lw, lx, ly, lz, ma, mb, mc, md, [me], mf As String
        Friend Shared ReadOnly mg, mh, mi, mj, mk, ml, mm, mn, mo, mp, mq, mr, ms, mt As String
        Friend Shared ReadOnly mu, mv, mw, mx, my, mz, na, nb, nc, nd, ne, nf, ng, nh As String
        Friend Shared ReadOnly ni, nj, nk, nl, nm, nn, no, np As String
    End Class

    ''' <summary>
    ''' Ukrainian texts of the RussianResources phrases. alt is empty because bj, the first case,
    ''' is Nothing and so matches an empty phrase.
    ''' </summary>
    Friend Class UkranianResources
        Friend Shared ReadOnly alt As String = ""
        Friend Shared ReadOnly bd As String = "Зберегти"
        Friend Shared ReadOnly bje As String = "Статус"
        Friend Shared ReadOnly bjf As String = "Імпорт"
        Friend Shared ReadOnly alm As String = "Сторінка "
        Friend Shared ReadOnly bji As String = " з "
        Friend Shared ReadOnly ns As String = "Вкажіть назву документа та збережіть його."
        Friend Shared ReadOnly bjj As String = "Майстер додавання документа"
        Friend Shared ReadOnly nu As String = "Будь-який статус"
        Friend Shared ReadOnly bjk As String = "Будь-який підпис"
        Friend Shared ReadOnly bjl As String = "Перевірку не пройдено. Текст помилки: "
        Friend Shared ReadOnly nx As String = "Перевірку пройдено. Збережіть зміни."
        Friend Shared ReadOnly ny As String = "Невірний логін або пароль."
        Friend Shared ReadOnly bjm As String = "Помилка входу"
        Friend Shared ReadOnly ama As String = "Майстер активації"
        Friend Shared ReadOnly bjn As String = "Необхідно вказати адресу електронної пошти."
        Friend Shared ReadOnly amc As String = "Необхідно вказати пароль."
        Friend Shared ReadOnly od As String = "Невірна адреса електронної пошти."
        Friend Shared ReadOnly bjo As String = "Ваш обліковий запис успішно створено."
        Friend Shared ReadOnly bjp As String = "Сталася помилка, спробуйте ще раз. Якщо помилка повториться, опишіть проблему в листі нам."
        Friend Shared ReadOnly bjq As String = "Не вибрано джерело сканування."
        Friend Shared ReadOnly bjr As String = "ОЧИСТИТИ КЕШ?"
        Friend Shared ReadOnly bjs As String = "Не вказано рядок підключення до MySQL."
        Friend Shared ReadOnly bjt As String = "Помилка"
        Friend Shared ReadOnly bju As String = "Помилка"
        Friend Shared ReadOnly bjv As String = "Попередження"
        Friend Shared ReadOnly bjw As String = "Інформація"
        Friend Shared ReadOnly bjx As String = "Перевірка"
        Friend Shared ReadOnly bjy As String = "Необхідно вказати значення."
        Friend Shared ReadOnly bjz As String = "У вас немає прав на цю дію."
        Friend Shared ReadOnly bka As String = "Пошук..."
        Friend Shared ReadOnly bkb As String = "Категорію не вибрано"
        Friend Shared ReadOnly bkc As String = "Посвідчення особи"
        Friend Shared ReadOnly bkd As String = "Машинозчитувана зона"
        Friend Shared ReadOnly bke As String = "Розпізнавання тексту"
        Friend Shared ReadOnly ox As String = "Новий"
        Friend Shared ReadOnly oy As String = "Новий статус"
        Friend Shared ReadOnly bkf As String = "Нова роль"
        Friend Shared ReadOnly pa As String = "Нове правило"
        Friend Shared ReadOnly bkg As String = "Підтримувані файли"
        Friend Shared ReadOnly bkh As String = "Документ відкрито іншим користувачем."
        Friend Shared ReadOnly amy As String = "Документ не оновлено, оскільки його підписано."
        Friend Shared ReadOnly bki As String = "Ви не можете розблокувати цей документ."
        Friend Shared ReadOnly pf As String = "Не вдається запустити програму."
        Friend Shared ReadOnly bkj As String = "Перевірте, що з цим типом файлів пов'язано програму."
        Friend Shared ReadOnly bkk As String = "Ви дійсно бажаєте видалити документ?"
        Friend Shared ReadOnly bkl As String = "Ви дійсно бажаєте підписати документ?"
        Friend Shared ReadOnly bkm As String = "Документ ще не підписано."
        Friend Shared ReadOnly bkn As String = "Документ уже підписано."
        Friend Shared ReadOnly pl As String = "Не вдалося підписати документ."
        Friend Shared ReadOnly pm As String = "Для користувача не задано підпис."
        Friend Shared ReadOnly bko As String = "Вкажіть IP-адресу."
        Friend Shared ReadOnly bkp As String = "Вкажіть порт."
        Friend Shared ReadOnly bkq As String = "Вкажіть ім'я користувача."
        Friend Shared ReadOnly bkr As String = "Вкажіть пароль."
        Friend Shared ReadOnly bkt As String = "Користувач з таким ім'ям уже існує."
        Friend Shared ReadOnly bku As String = "Вкажіть назву ролі."
        Friend Shared ReadOnly bkv As String = "Ви дійсно бажаєте видалити користувача?"
        Friend Shared ReadOnly bkw As String = "Потрібен хоча б один адміністратор."
        Friend Shared ReadOnly bkx As String = "Безкоштовна версія"
        Friend Shared ReadOnly bky As String = "Повна версія"
        Friend Shared ReadOnly bkz As String = "Ознайомча версія"
        Friend Shared ReadOnly bla As String = "Мова зміниться після перезапуску програми."
        Friend Shared ReadOnly anv As String = "Мова"
        Friend Shared ReadOnly blb As String = "Будь-яка категорія"
        Friend Shared ReadOnly blc As String = "Будь-яке розширення"
        Friend Shared ReadOnly bld As String = "Будь-яке джерело"
        Friend Shared ReadOnly ble As String = "Компанія"
        Friend Shared ReadOnly blf As String = "Локальний архів"
        Friend Shared ReadOnly blg As String = "Лише файл"
        Friend Shared ReadOnly blh As String = "Помилка підключення: "
        Friend Shared ReadOnly aod As String = "Підключення виконано."
        Friend Shared ReadOnly bli As String = " (збережено лише перші 512 символів)"
        Friend Shared ReadOnly bjg, bks, blj, blk, bll, blm, aoj, bln, blo, blp, blq, aoo, qu, qv As String
        Friend Shared ReadOnly blr, bls, blt, blu, blv, blw, blx, bly, blz, bma, bmb, bmc, bmd, bme As String
        Friend Shared ReadOnly bmf, rl, bmg, bmh, bmi, bmj, apj, rr, bmk, bml, bmm, bmn, bmo, bmp As String
        Friend Shared ReadOnly bmq, rz, bmr, bms, bmt, bmu, bmv, bmw, apy, bmx, bmy, bmz, bna, bnb As String
        Friend Shared ReadOnly bnc, sn, bnd, bne, bnf, bng, ss, bnh, bni, bnj, bnk, bnl, bnm, bnn As String
        Friend Shared ReadOnly bno, bnp, bnq, bnr, bns, bnt, bnu, bnv, bnw, ara, bnx, bny, bnz, boa As String
        Friend Shared ReadOnly bob, boc, bod, boe, bof, tt, bog, tv, boh, boi, boj, bok, bol, bom As String
        Friend Shared ReadOnly bon, boo, bop, boq, bor, bos, bot, bou, bov, bow, box, boy, boz, bpa As String
        Friend Shared ReadOnly bpb, bpc, bpd, bpe, bpf, uv, bpg, bph, bpi, bpj, bpk, bpl, bpm, bpn As String
        Friend Shared ReadOnly bpo, bpp, bpq, bpr, bps, bpt, bpu, bpv, bpw, bpx, bpy, bpz, bqa, bqb As String
        Friend Shared ReadOnly bqc, bqd, bqe, bqf, atn, vx, atp, bqg, wa, bqh, bqi, bqj, bqk, bql As String
        Friend Shared ReadOnly bqm, bqn, bqo, bqp, bjd, bqq, bqr, bqs, bqt, bqu, bqv, bqw, bqx, bqy As String
        Friend Shared ReadOnly bqz, bra, brb, brc, brd, bre, brf, brg, brh, bri, brj, brk, brl, brm As String
        Friend Shared ReadOnly brn, bro, brp, brq, brr, brs, brt, bru, brv, brw, brx, bry, brz, bsa As String
        Friend Shared ReadOnly bsb, bsc, bsd, bse, bsf, bsg, bsh, bsi, bsj, bsk, bsl, bsm, bsn, avw As String
        Friend Shared ReadOnly bso, bsp, bsq, bsr, bss, bst, bsu, bsv, bsw, bsx, awg, bsy, bsz, bta As String
        Friend Shared ReadOnly btb, btc, btd, bte, btf, btg, bth, bti, btj, btk, btl, btm, btn, awx As String
        Friend Shared ReadOnly bto, btp As String
    End Class
End Namespace
