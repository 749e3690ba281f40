// Shared Vue components of the generated app.
__vuetrumbowygcomponent
__vueflatpickrcomponent
